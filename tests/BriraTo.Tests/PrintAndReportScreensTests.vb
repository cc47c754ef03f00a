Imports BriraTo
Imports System.Reflection
Imports System.Linq

''' <summary>The print dialog the vouchers ask, the header/footer setup, the
''' collection report and the query on receipt vouchers, and the daily attendance entry, each
''' opened by its menu item or caller.</summary>
<TestFixture>
Public Class PrintAndReportScreensTests
    Private Const Head1 As String = "MFA1"
    Private Const Head2 As String = "MFA2"
    Private Const Course As String = "MFAC"
    Private Shared ReadOnly PrintKeys() As String = {"PR_RVJ_PG_LM", "PR_RVJ_PG_TM", "PR_RVJ_PG_PL", "PR_CHALN_LM", "PR_CHALN_TM", "PR_PR_CHALN_PL", "PR_TV_PG_LM2", "PR_TV_PG_TM2", "PR_TV_PG_PL2"}
    Private Day As Date

    Private Shared Function Field(ByVal f As Form, ByVal name As String) As Object
        Return f.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    Private Shared Sub Voucher(ByVal vNo As Long, ByVal vDate As Date, ByVal flag As String, ByVal user As String, ByVal rc As String, ByVal amount As Double)
        Exec("Insert Into P_ReceiptVoucher (FinYearCode,BookNo,VSrNo,V_No,V_Type,V_Date,SessionCode,Reg_No,StudentName,FatherName,CourseCode,Part_Seq_No,UserCode,CreateTimeStamp,Flag,Narration,AdditionalInfo,EnrollmentType) " &
                    "Values (1,1,@p0,@p0,112,@p1,1,@p0,'MFA Student','MFA Father','MFAC',1,@p2,@p1,@p3,'-','-','Regular')", vNo, vDate, user, flag)
        Exec("Insert Into P_ReceiptVoucherDetails (V_No,V_Type,SrNo,RC_Code,Amount) Values (@p0,112,1,@p1,@p2)", vNo, rc, amount)
    End Sub

    <SetUp>
    Public Sub MakeRows()
        ' Signed in as ADMIN, with the environment the start reads (current date, session).
        G__CURRENT_UID = "ADMIN" : G__CURRENT_UNAME = "Administrator" : G__CURRENT_UTYPE = "A"
        Global.BriraTo.My.MyProject.Forms.frmMenu.ReadEnvironment()
        Day = G__CUR_DATE.Date
        CleanUp()
        Exec("Insert Into P_ReceiptHead (RC_Code,RC_Desc,Amount,Active) Values (@p0,'MFA Library',0,'Y'),(@p1,'MFA Games',0,'Y')", Head1, Head2)
        Exec("Insert Into P_Course (CourseCode,Course_Desc,Active) Values (@p0,'MFA course','Y')", Course)
        Exec("Insert Into P_Course_Part (CourseCode,Part,Part_Seq_No) Values (@p0,'MFA P1',1)", Course)
        For i As Integer = 1 To 3
            Exec("Insert Into P_Student (Registration_No,StudentName,FatherName,CourseCode,Status,EnrollmentType,DOB) Values (@p0,@p1,'MFA Father',@p2,'Continue','Regular','2000-01-01')", 9100000L + i, "MFA Student " & i, Course)
            Exec("Insert Into P_StudentInPart (Registration_No,Part_Seq_No,SessionCode,PartSection) Values (@p0,1,@p1,'Z')", 9100000L + i, CShort(G__CUR_SESSIONCODE))
        Next
    End Sub

    <TearDown>
    Public Sub CleanUp()
        Dim open As New List(Of Form)
        For Each f As Form In Application.OpenForms
            If TypeOf f Is frmReceiptVoucher OrElse TypeOf f Is frmDailyAttendanceSheet OrElse TypeOf f Is frmAttendanceRegister OrElse
               TypeOf f Is frmQueriesOnReceiptVoucher OrElse TypeOf f Is frmPostAmountToLedgers OrElse TypeOf f Is frmCashTransactionByRefundVoucher Then open.Add(f)
        Next
        For Each f In open
            f.Dispose()
        Next
        Exec("Delete From P_ReceiptVoucherDetails Where V_No Between 9100000 And 9100099")
        Exec("Delete From P_ReceiptVoucher Where V_No Between 9100000 And 9100099")
        Exec("Delete From P_RefundVoucher Where V_No Between 9100000 And 9100099")
        Exec("Delete From P_ReceiptHead Where RC_Code In (@p0,@p1)", Head1, Head2)
        Exec("Delete From P_DailyAttendanceEntry Where RegNo Between 9100000 And 9100099")
        Exec("Delete From P_StudentInPart Where Registration_No Between 9100000 And 9100099")
        Exec("Delete From P_Student Where Registration_No Between 9100000 And 9100099")
        Exec("Delete From P_Course_Part Where CourseCode=@p0", Course)
        Exec("Delete From P_Course Where CourseCode=@p0", Course)
        Exec("Delete From P_PrintSetupEnvironment Where SetupFor='Transfer List'")
        For Each k In PrintKeys
            Exec("Update P_EnvironmentSetup Set FieldValue=@p1 Where U_ID='**' And FieldDetail=@p0", k, If(k.Contains("_PL"), If(k = "PR_PR_CHALN_PL", "1100", "550"), "25"))
        Next
    End Sub

    ''' <summary>Types a page setting into the print dialog and presses one of its buttons.</summary>
    Private Shared Function Answer(ByVal left As String, ByVal top As String, ByVal length As String, ByVal button As String) As Action(Of Form)
        Return Sub(f)
                   Dim d = DirectCast(f, frmPrintDialog)
                   d.txtLeftMargin.Text = left : d.txtTopMargin.Text = top : d.txtPageLength.Text = length
                   Click(If(button = "cmdPreview", d.cmdPreview, If(button = "cmdPrint", d.cmdPrint, d.cmdCancel)))
               End Sub
    End Function

    <Test>
    Public Sub ReceiptVoucherPrintsToPreviewWithThePageSettingOfThePrintDialog()
        Voucher(9100001, Day, "O", "ADMIN", Head1, 150)
        ModuleLinkLibrary.ShowReceiptVoucher(4, 9100001)
        Dim f = Opened(Of frmReceiptVoucher)()
        Dim pages As Integer = 0
        AddHandler f.PD.PrintPage, Sub(s, e) pages += 1
        Using m As New ModalAnswerer(Answer("40", "30", "600", "cmdPreview"), DialogResult.Cancel)
            Click(f.cmdPrint)
            Assert.That(m.Seen(0), Does.Contain("Print ReceiptVoucherJournal"))
            Assert.That(m.Seen.Count, [Is].EqualTo(2), "the preview follows the dialog")
        End Using
        Assert.That(pages, [Is].GreaterThan(0), "the voucher is drawn in the preview")
        Dim ps = f.PD.DefaultPageSettings
        Assert.That({ps.Margins.Left, ps.Margins.Top, ps.PaperSize.Height}, [Is].EqualTo({40, 30, 600}))
        Assert.That({GetEnvironment("PR_RVJ_PG_LM"), GetEnvironment("PR_RVJ_PG_TM"), GetEnvironment("PR_RVJ_PG_PL")}, [Is].EqualTo({"40", "30", "600"}))
    End Sub

    <Test>
    Public Sub ReceiptVoucherOpenedForDisplayShowsItsHeads()
        Voucher(9100001, Day, "O", "ADMIN", Head1, 150)
        ModuleLinkLibrary.ShowReceiptVoucher(4, 9100001)
        Dim f = Opened(Of frmReceiptVoucher)()
        Assert.That({f.Grid.get_TextMatrix(1, 5), f.Grid.get_TextMatrix(1, 6), f.txtGrandTot.Text}, [Is].EqualTo({"MFA Library", "150.00", "150.00"}))
    End Sub

    <Test>
    Public Sub CancelInThePrintDialogPrintsNothingAndKeepsTheSetting()
        Voucher(9100001, Day, "O", "ADMIN", Head1, 150)
        ModuleLinkLibrary.ShowReceiptVoucher(4, 9100001)
        Dim f = Opened(Of frmReceiptVoucher)()
        Dim pages As Integer = 0
        AddHandler f.PD.PrintPage, Sub(s, e) pages += 1
        Using m As New ModalAnswerer(Answer("40", "30", "600", "cmdCancel"))
            Click(f.cmdPrint)
            Assert.That(m.Seen.Count, [Is].EqualTo(1), "no preview after cancel")
        End Using
        Assert.That(pages, [Is].EqualTo(0))
        Assert.That(GetEnvironment("PR_RVJ_PG_LM"), [Is].EqualTo("25"))
    End Sub

    <Test>
    Public Sub PrintDialogStoresTheChallanAndTwoCopyKeysTheCallersRead()
        Dim d As New frmPrintDialog With {.strSource = "Challan"}
        Using m As New ModalAnswerer(Answer("31", "32", "1000", "cmdPrint"))
            d.ShowDialog()
        End Using
        Assert.That(d.strButtonPressed, [Is].EqualTo("4"))
        Assert.That({GetEnvironment("PR_CHALN_LM"), GetEnvironment("PR_CHALN_TM"), GetEnvironment("PR_PR_CHALN_PL")}, [Is].EqualTo({"31", "32", "1000"}))

        d = New frmPrintDialog With {.strSource = "TutionVoucher2"}
        Using m As New ModalAnswerer(Answer("33", "", "560", "cmdPreview"))
            d.ShowDialog()
        End Using
        Assert.That(d.strButtonPressed, [Is].EqualTo("3"))
        Assert.That({GetEnvironment("PR_TV_PG_LM2"), GetEnvironment("PR_TV_PG_TM2"), GetEnvironment("PR_TV_PG_PL2")}, [Is].EqualTo({"33", "25", "560"}), "a blank box keeps the stored value")
    End Sub

    <Test>
    Public Sub CollectionByReceiptVoucherTotalsAHeadOverTwoVouchers()
        Voucher(9100011, Day, "O", "ADMIN", Head1, 100)
        Voucher(9100012, Day.AddDays(-1), "O", "MFAUSER", Head1, 250)
        Voucher(9100013, Day, "O", "ADMIN", Head2, 999)
        Voucher(9100014, Day, "C", "ADMIN", Head1, 500)
        Voucher(9100015, Day.AddDays(-10), "O", "ADMIN", Head1, 70)
        Dim preview As String = G__SHOWPRINTPREVIEW
        G__SHOWPRINTPREVIEW = "Y"
        Dim totals As New List(Of Double)
        Dim failure As Exception = Nothing
        Dim report As Action(Of Form) =
            Sub(f)
                Try
                    Dim r = DirectCast(f, frmCollectionReportByReceiptVoucher)
                    r.dtFrom.Value = Day.AddDays(-1) : r.dtTo.Value = Day
                    r.lstReceiptHeads.SelectedItem = "MFA Library"
                    r.cmbUser.Text = "All"
                    Click(r.cmdShow)
                    totals.Add(CDbl(Field(r, "GTot")))
                    r.cmbUser.Text = "ADMIN"
                    Click(r.cmdShow)
                    totals.Add(CDbl(Field(r, "GTot")))
                    r.Close()
                Catch ex As Exception
                    failure = ex
                    f.Close()
                End Try
            End Sub
        Try
            Using m As New ModalAnswerer(report, DialogResult.Cancel, DialogResult.Cancel)
                Global.BriraTo.My.MyProject.Forms.MDIParent1.CollectionByReceiptVoucherHeadWiseToolStripMenuItem.PerformClick()
            End Using
        Finally
            G__SHOWPRINTPREVIEW = preview
        End Try
        Assert.That(failure, [Is].Null)
        Assert.That(totals, [Is].EqualTo({350.0, 100.0}), "the head over both days, then only ADMIN's voucher; not the cancelled one, the other head or an earlier day")
    End Sub

    <Test>
    Public Sub CollectionReportWithNoFeeHeadSelectedPrintsAnEmptyReport()
        Dim preview As String = G__SHOWPRINTPREVIEW
        G__SHOWPRINTPREVIEW = "N"
        Dim pages As Integer = -1
        Dim failure As Exception = Nothing
        Dim report As Action(Of Form) =
            Sub(f)
                Try
                    Dim r = DirectCast(f, frmCollectionReport)
                    r.lstFeeHeads.ClearSelected()
                    r.PD.PrintController = New System.Drawing.Printing.PreviewPrintController()
                    AddHandler r.PD.PrintPage, Sub(s, e) pages += 1
                    pages = 0
                    Click(r.cmdShow)
                    r.Close()
                Catch ex As Exception
                    failure = ex
                    f.Close()
                End Try
            End Sub
        Try
            Using m As New ModalAnswerer(report)
                ModuleLinkLibrary.ShowCollectionReport()
            End Using
        Finally
            G__SHOWPRINTPREVIEW = preview
        End Try
        Assert.That(failure, [Is].Null)
        Assert.That(pages, [Is].EqualTo(1), "the report's one page, with no fee head")
    End Sub

    <Test>
    Public Sub RefundTransactionsListAVoucherWithNoRefundDetailsAtNil()
        Exec("Insert Into P_RefundVoucher (FinYearCode,BookNo,VSrNo,V_No,V_Type,V_Date,Registration_No,UserCode,CreateTimeStamp,Flag,Narration) " &
             "Values (1,1,9100031,9100031,103,@p0,9100001,'ADMIN',@p0,'O','-')", Day)
        ModuleLinkLibrary.ShowCashTransactionByRefundVoucher()
        Dim f = Opened(Of frmCashTransactionByRefundVoucher)()
        f.dtFrom.Value = Day : f.dtTo.Value = Day
        f.cmbUser.Text = "All"
        f.PD.PrintController = New System.Drawing.Printing.PreviewPrintController()
        Dim preview As String = G__SHOWPRINTPREVIEW
        G__SHOWPRINTPREVIEW = "N"
        Try
            Assert.That(Sub() Click(f.cmdShow), Throws.Nothing)
        Finally
            G__SHOWPRINTPREVIEW = preview
        End Try
        Assert.That({CDbl(Field(f, "TotReceived")), CDbl(Field(f, "TotFVchr"))}, [Is].EqualTo({0.0, 1.0}), "the voucher is counted, with nothing refunded")
    End Sub

    <Test>
    Public Sub QueryOnReceiptVoucherListsThePeriodsVouchersAndTotalsThoseNotCancelled()
        Voucher(9100021, Day, "O", "ADMIN", Head1, 100)
        Voucher(9100022, Day, "C", "ADMIN", Head1, 500)
        Voucher(9100023, Day, "O", "ADMIN", Head2, 40)
        Voucher(9100024, Day.AddDays(-3), "O", "ADMIN", Head1, 70)
        Global.BriraTo.My.MyProject.Forms.MDIParent1.QueryOnReceiptVoucherToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmQueriesOnReceiptVoucher)()
        f.cmbReceiptHead.SelectedItem = "MFA Library"
        Click(f.cmdSendToExcel)
        Dim xl = LastSheet("Receipt Vouchers")
        Assert.That({CStr(xl.Range("A5").Value), xl.Range("G5").Value, CStr(xl.Range("H5").Value), CStr(xl.Range("A6").Value), xl.Range("J6").Value},
                    [Is].EqualTo({"9100021", "MFA Library", "100", "9100022", "Cancelled"}))
        Assert.That({xl.Range("G7").Value, CStr(xl.Range("H7").Value)}, [Is].EqualTo({"Total", "100"}), "the cancelled voucher is listed but not added")
    End Sub

    <Test>
    Public Sub DaysAttendanceEnteredIsSeenInTheAttendanceRegister()
        Global.BriraTo.My.MyProject.Forms.MDIParent1.MNDailyAttendanceEntry.PerformClick()
        Dim f = Opened(Of frmDailyAttendanceSheet)()
        f.dtDate.Value = Day
        f.cmbCourseCode.SelectedItem = Course
        f.cmbPart.SelectedItem = "MFA P1"
        f.txtSection.Text = "Z"
        Click(f.cmdShow)
        Dim g = f.Grid
        Assert.That({g.Rows, g.TextMatrix(1, 4), g.TextMatrix(3, 4)}, [Is].EqualTo({4, "P", "P"}), "a day not entered yet starts with everyone present")
        g.Row = 2
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New KeyPressEventArgs("a"c)})
        Assert.That({g.TextMatrix(2, 4), g.Row}, [Is].EqualTo({"A", 3}), "A marks the student absent and moves down")
        Using m As New ModalAnswerer(MsgBoxResult.Ok)
            Click(f.cmdSave)
            Assert.That(m.Seen(0), Does.Contain("Attendance Saved"))
        End Using

        Click(f.cmdShow)
        Assert.That({g.TextMatrix(1, 4), g.TextMatrix(2, 4), g.TextMatrix(3, 4)}, [Is].EqualTo({"P", "A", "P"}), "the entered day is shown as saved")

        Global.BriraTo.My.MyProject.Forms.MDIParent1.MNAttendanceRegister.PerformClick()
        Dim r = Opened(Of frmAttendanceRegister)()
        r.dtDate.Value = Day
        r.cmbCourseCode.SelectedItem = Course
        r.cmbPart.SelectedItem = "MFA P1"
        r.txtSection.Text = "Z"
        r.rdbReg.Checked = True
        r.GetType().GetMethod("SetGrid", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(r, Nothing)
        Dim rg = r.Grid
        Dim col As Integer = 3 + Day.Day
        Assert.That({rg.TextMatrix(6, col), rg.TextMatrix(7, col), rg.TextMatrix(8, col), rg.TextMatrix(9, col), rg.TextMatrix(10, col)},
                    [Is].EqualTo({"P", "A", "P", "2", "1"}), "the register's column of that day, with its present and absent totals")
    End Sub

    <Test>
    Public Sub HeaderFooterSetupOfTheTransferListKeepsItsLines()
        ModuleLinkLibrary.ShowPostAmountToLedger()
        Dim f = Opened(Of frmPostAmountToLedgers)()
        Dim fill As Action(Of Form) =
            Sub(d)
                Dim h = DirectCast(d, frmHeaderFooterSetup)
                h.txtField(0).Text = "#FirmName#"
                h.txtField(7).Text = "Signature"
                h.txtField(12).Text = "12"
                Click(h.cmdSave)
            End Sub
        Using m As New ModalAnswerer(fill)
            GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.lnkExtSetting, {New LinkLabelLinkClickedEventArgs(Nothing)})
            Assert.That(m.Seen(0), Does.Contain("Setup for Transfer List").And.Contain("#S2# -> Two Spaces"))
        End Using
        Assert.That({GetPrintSetupEnvironment("HLine1", "Transfer List"), GetPrintSetupEnvironment("FLine1", "Transfer List"), GetPrintSetupEnvironment("GapAftHeader", "Transfer List")},
                    [Is].EqualTo({"#FirmName#", "Signature", "12"}))
    End Sub
End Class
