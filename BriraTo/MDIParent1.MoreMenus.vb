' Menu click handlers for the MDI main window, each opening one feature window. Two patterns are
' used. Some handlers take a form's default instance, make this window its MDI parent and show it
' modelessly. The others call a Show routine, several of them passing GC__ADDNEW, and this class
' does no window setup of its own for those. The handlers share no state and do not depend on each
' other; each runs on the UI thread when its menu item is clicked.
Imports BriraTo.CommonAccessFunctions
Imports BriraTo.ModuleLinkLibrary
Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The GC__ADDNEW constant is the only argument passed by any handler here that calls a helper
    ''' taking one. ShowMistakeCorrectionForm, ShowMarksSheetPrinting, ShowFeeDistributionRegister
    ''' and ShowSummaryFeeRegister are called with no argument at all.
    ''' </summary>
    Private Sub NominalRollToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NominalRollToolStripMenuItem.Click
        ShowNominalRoll(GC__ADDNEW)
    End Sub

    Private Sub TransferLockerAmountToBankToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferLockerAmountToBankToolStripMenuItem.Click
        ' Show() on the form's default instance opens it modeless.
        ' Clicking while the form is still open does not create a second copy. After the form is
        ' closed, the next click creates a new instance.
        frmTransferLockerAmtToBank.MdiParent = Me
        frmTransferLockerAmtToBank.Show()
    End Sub

   
    ''' <summary>
    ''' MdiParent is assigned before Show so the form first appears inside this window's client
    ''' area. The assignment requires this form to be an MDI container (IsMdiContainer); otherwise
    ''' WinForms throws an ArgumentException.
    ''' </summary>
    Private Sub mnNominalRollEmprovment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnNominalRollEmprovment.Click
        frmNominalRollEmprove.MdiParent = Me
        frmNominalRollEmprove.Show()
    End Sub

    ''' <summary>
    ''' No GC__ADDNEW argument is passed here, unlike the neighbouring helper calls, so this handler
    ''' chooses no mode for the mistake correction screen.
    ''' </summary>
    Private Sub MistakeCorrectionPanelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MistakeCorrectionPanelToolStripMenuItem.Click
        ShowMistakeCorrectionForm()
    End Sub

    Private Sub MNViewLayoutSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNViewLayoutSetting.Click
        frmViewLayoutSetting.MdiParent = Me
        frmViewLayoutSetting.Show()
    End Sub

    Private Sub MNDailyAttendanceEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNDailyAttendanceEntry.Click
        frmDailyAttendanceSheet.MdiParent = Me
        frmDailyAttendanceSheet.Show()
    End Sub

    Private Sub MNAttendanceRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNAttendanceRegister.Click
        frmAttendanceRegister.MdiParent = Me
        frmAttendanceRegister.Show()
    End Sub

    Private Sub MNAdmitCardPrinting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNAdmitCardPrinting.Click
        frmAdmitCardPrinting.MdiParent = Me
        frmAdmitCardPrinting.Show()
    End Sub

    Private Sub MNRollNumberFeeding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNRollNumberFeeding.Click
        frmRollNumberFeeding.MdiParent = Me
        frmRollNumberFeeding.Show()
    End Sub

    ''' <summary>
    ''' Although the name says dialog, frmModuleSetupDialog is opened like the other windows, as a
    ''' modeless MDI child through Show rather than ShowDialog. The user can therefore switch to
    ''' other windows while it stays open.
    ''' </summary>
    Private Sub MNModuleSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNModuleSetting.Click
        frmModuleSetupDialog.MdiParent = Me
        frmModuleSetupDialog.Show()
    End Sub

    Private Sub MNVerificationSheetPrinting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNVerificationSheetPrinting.Click
        frmVerificationSheetPrinting.MdiParent = Me
        frmVerificationSheetPrinting.Show()
    End Sub

    Private Sub MNAttendanceReportMonthly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNAttendanceReportMonthly.Click
        frmAttendanceReportMonthly.MdiParent = Me
        frmAttendanceReportMonthly.Show()
    End Sub

    Private Sub MNPapersInSubject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNPapersInSubject.Click
        ShowPapersInSubjectForm(GC__ADDNEW)
    End Sub

    Private Sub mnMarksEntryForMarksSheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnMarksEntryForMarksSheet.Click
        ShowMarksEntryForMarksSheet(GC__ADDNEW)
    End Sub

    ''' <summary>
    ''' Called without arguments, so the marks sheet printing screen receives no mode from this
    ''' handler. The same holds for the fee distribution register and summary fee register handlers
    ''' below.
    ''' </summary>
    Private Sub MNMarksSheetPrinting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNMarksSheetPrinting.Click
        ShowMarksSheetPrinting()
    End Sub

    Private Sub MNInteranceTestMarksEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNInteranceTestMarksEntry.Click
        ShowInteranceTestMarksEntry(GC__ADDNEW)
    End Sub

    Private Sub MNSheetLimits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNSheetLimits.Click
        ShowSeetLimitsForm(GC__ADDNEW)
    End Sub

    Private Sub MNAdmissionMeritList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNAdmissionMeritList.Click
        ShowAdmissionMeritList(GC__ADDNEW)
    End Sub

    ''' <summary>
    ''' Reading a default-instance property such as frmLedgerQuery.MdiParent creates a new instance
    ''' when none exists or the previous one was disposed. That is why this assignment, not the Show
    ''' call, is the step that brings a fresh form into existence after the user has closed the old
    ''' one.
    ''' </summary>
    Private Sub MNLedgerQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNLedgerQuery.Click
        frmLedgerQuery.MdiParent = Me
        frmLedgerQuery.Show()
    End Sub

    Private Sub StudentSummaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StudentSummaryToolStripMenuItem.Click
        frmSummary.MdiParent = Me
        frmSummary.Show()
    End Sub

    Private Sub MNFeeDifferenceList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNFeeDifferenceList.Click
        frmFeeCompWithCat.MdiParent = Me
        frmFeeCompWithCat.Show()
    End Sub

    Private Sub MNFeeDistributionSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNFeeDistributionSetting.Click
        ShowFeeDistributionSetting(GC__ADDNEW)
    End Sub

    ''' <summary>
    ''' Unlike the fee distribution setting handler just above, which passes GC__ADDNEW, this
    ''' register view is opened with no argument.
    ''' </summary>
    Private Sub MNFeeDistributionRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNFeeDistributionRegister.Click
        ShowFeeDistributionRegister()
    End Sub

    Private Sub MNSetVoucherForCourse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNSetVoucherForCourse.Click
        ShowCourseVoucherSetting(GC__ADDNEW)
    End Sub

    Private Sub MNFeeTally_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNFeeTally.Click
        frmFeeTally.MdiParent = Me
        frmFeeTally.Show()
    End Sub

    Private Sub MNSummaryFeeRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNSummaryFeeRegister.Click
        ShowSummaryFeeRegister()
    End Sub

    Private Sub MnScholarRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnScholarRegister.Click
        frmScholarRegister.MdiParent = Me
        frmScholarRegister.Show()
    End Sub

    ''' <summary>
    ''' One handler serves two menu items, ShowChalanDetailsToolStripMenuItem and
    ''' MNShowChalanDetails, so both lead to the same default frmShowChalanDetails instance. A
    ''' change to how chalan details open needs to be made only here.
    ''' </summary>
    Private Sub ShowChalanDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowChalanDetailsToolStripMenuItem.Click, MNShowChalanDetails.Click
        frmShowChalanDetails.MdiParent = Me
        frmShowChalanDetails.Show()
    End Sub

    ''' <summary>
    ''' The subject selection setting follows the helper pattern with GC__ADDNEW, while the
    ''' opted-subjects list just below is opened directly as an MDI child.
    ''' </summary>
    Private Sub MNSubjectSelectionSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNSubjectSelectionSetting.Click
        ShowSubjectSelectionSetForm(GC__ADDNEW)
    End Sub

    ''' <summary>
    ''' Show returns at once, so this handler finishes while the form stays open. Nothing the form
    ''' produces is read back here, and the same is true of every handler in this class.
    ''' </summary>
    Private Sub MNSubjectsOptedList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNSubjectsOptedList.Click
        frmSubjectOpted.MdiParent = Me
        frmSubjectOpted.Show()
    End Sub
End Class
