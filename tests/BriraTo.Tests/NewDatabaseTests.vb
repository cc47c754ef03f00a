Imports BriraTo
Imports System.Reflection
Imports System.Linq

''' <summary>On the schema's rows alone (a new database), what the screens read and no
''' screen writes: the report settings of the print previews, the hint lists the start loads, the
''' states, the unwritten columns of a student and a challan, MeltaRex.Txt and the session code.
''' The Students Ledger prints nothing for a session that the student is not in.</summary>
<TestFixture>
Public Class NewDatabaseTests
    Private Const Course As String = "NDBC"
    Private Const Head As String = "NDBH"
    Private Const Category As String = "NDBCat"
    Private Const RegNo As Long = 9300001
    Private Const FeeVoucherNo As Long = 9300001

    Private Shared Function Field(ByVal f As Form, ByVal name As String) As Object
        Return f.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    ''' <summary>Presses a button of the print dialog that the vouchers and challans ask.</summary>
    Private Shared Function Preview() As Action(Of Form)
        Return Sub(f) Click(DirectCast(f, frmPrintDialog).cmdPreview)
    End Function

    ''' <summary>A student of the current session with a course, part, subject, category and one
    ''' required document, as the masters' screens save them.</summary>
    Private Shared Sub Masters()
        TestDb.Exec("Insert Into P_Course (CourseCode,Course_Desc,Active,SelfFinanced,UniversityCode,ConductType,IsSemesterSys) Values (@p0,'NDB course','Y','Y','','Regular','N')", Course)
        TestDb.Exec("Insert Into P_Course_Part (CourseCode,Part,Part_Seq_No,FeeBookNo,FeeBookNoP,NoOfCPapers,NoOfOPapers,PrintSubjectsOnVoucher) Values (@p0,'NDB P1',1,1,2,1,0,0)", Course)
        TestDb.Exec("Insert Into P_Course_Subject (CourseCode,Part_Seq_No,SemesterNo,SubjectCode,SeqNo,SubjectName,IsPracticalSubject,IsActive) Values (@p0,1,0,'NDB1',1,'NDB Hindi','N','Y')", Course)
        TestDb.Exec("Insert Into P_RequiredDocument (CourseCode,DocCodeSeq,DocDesc,ShowLock) Values (@p0,1,'NDB Marks Sheet',1)", Course)
        TestDb.Exec("Insert Into P_Category (CategoryName,SeqNo,Active) Values (@p0,91,'Y')", Category)
    End Sub

    Private Shared Sub Student()
        TestDb.Exec("Insert Into P_Student (Registration_No,FormNoPrefix,FormNo,Enrollment_No,StudentName,FatherName,MotherName,DOB,DOA,Gender,Address,Location,City,State,PIN,Contact_No1,Contact_No2,email,CourseCode,SessionCode,Status,EnrollmentType,Remark,Citizenship,Religion,Category,FormTypeCode,StudCast,AadhaarNo,NadId) " &
                    "Values (@p0,'',0,'','NDB Asha','NDB Father','NDB Mother','2005-05-05','2026-12-01','Female','','','','Rajasthan','','','','',@p1,@p2,'Continue','Regular','','Indian','Hindu',@p3,'','','','')", RegNo, Course, CShort(G__CUR_SESSIONCODE), Category)
        TestDb.Exec("Insert Into P_StudentInPart (Registration_No,Part_Seq_No,SessionCode,PartSection,DOU,IsExStudent) Values (@p0,1,@p1,'','2026-12-01','N')", RegNo, CShort(G__CUR_SESSIONCODE))
    End Sub

    ''' <summary>A refundable fee head of 500 in the first installment of the fee receipt.</summary>
    Private Shared Sub Fees()
        Dim session = CShort(G__CUR_SESSIONCODE)
        TestDb.Exec("Insert Into P_FeeHeads (FH_Code,FH_Desc,FH_Type,Active) Values (@p0,'NDB caution money','R','Y')", Head)
        TestDb.Exec("Insert Into P_FH_InVoucher (SessionCode,V_Type,FH_Code,Sequence_No,GroupTitle,GroupSeqNo) Values (@p0,101,@p1,91,'NDB',1)", session, Head)
        TestDb.Exec("Insert Into P_Installment (SessionCode,V_Type,CourseCode,Part_Seq_No,Gender,Category,EnrollType,Installment_No,InstallmentDate,Inst_Description) Values (@p0,101,@p1,1,'Female',@p2,'Regular',1,'2026-07-01','NDB first')", session, Course, Category)
        TestDb.Exec("Insert Into P_AmountInFH (SessionCode,V_Type,FH_Code,CourseCode,Part_Seq_No,Installment_No,Amt_Charges,Gender,Category,EnrollType) Values (@p0,101,@p1,@p2,1,1,500,'Female',@p3,'Regular')", session, Head, Course, Category)
    End Sub

    <SetUp>
    Public Sub MakeRows()
        CleanUp()
    End Sub

    <TearDown>
    Public Sub CleanUp()
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) TypeOf x Is frmShowLedgers OrElse TypeOf x Is frmAdmission OrElse
                                                                  TypeOf x Is frmFeeReceipt OrElse TypeOf x Is frmShowChalanDetails OrElse TypeOf x Is frmRefundVoucher).ToList()
            f.Close()
        Next
        Application.DoEvents()
        If Not Global.BriraTo.My.MyProject.Forms.MDIParent1.Visible Then DatabaseSetUp.ShowMainWindow()
        Dim regNos = "Registration_No=" & RegNo & " Or Registration_No In (Select Registration_No From P_Student Where CourseCode='" & Course & "')"
        For Each table In {"P_StudentInPart", "P_SubjectsChoosen", "P_DocumentsSubmitted", "P_BankChalan", "P_RefundVoucher", "P_FeeVoucher"}
            TestDb.Exec("Delete From " & table & " Where " & regNos)
        Next
        TestDb.Exec("Delete From P_Student Where Registration_No=@p0 Or CourseCode=@p1", RegNo, Course)
        TestDb.Exec("Delete From P_RefundAgainstDetails Where FH_Code=@p0", Head)
        TestDb.Exec("Delete From P_FeeVoucherDetails Where FH_Code=@p0", Head)
        For Each table In {"P_Course_Part", "P_Course_Subject", "P_RequiredDocument", "P_Installment", "P_AmountInFH", "P_Course"}
            TestDb.Exec("Delete From " & table & " Where CourseCode=@p0", Course)
        Next
        TestDb.Exec("Delete From P_FH_InVoucher Where FH_Code=@p0", Head)
        TestDb.Exec("Delete From P_FeeHeads Where FH_Code=@p0", Head)
        TestDb.Exec("Delete From P_Category Where CategoryName=@p0", Category)
        TestDb.Exec("Delete From P_Ledgers Where LedgerID='NDBL'")
        TestDb.Exec("Delete From P_Session Where SessionCode=25")
        ' The fee receipt opens showing the last student admitted, whose rows are gone now.
        G_LASTREGNO = ""
    End Sub

    <Test>
    Public Sub ShowLedgersPreviewsWithTheSchemasReportSetting()
        TestDb.Exec("Insert Into P_Ledgers (LedgerID,LedgerDesc,SeqNo,BankName,BankAcNo,OpeningBalBank,OpeningBalCash,BalAsOn) Values ('NDBL','NDB cash book',1,'','',0,1000,'2026-04-01')")
        Global.BriraTo.My.MyProject.Forms.MDIParent1.ShowLedgersToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmShowLedgers)()
        f.cmbLedgerID.SelectedItem = "NDBL"
        f.dtFrom.Value = #12/1/2026#
        f.dtTo.Value = #12/14/2026#
        Dim pages As Integer = 0
        AddHandler f.PD.PrintPage, Sub(s, e) pages += 1
        Using m As New ModalAnswerer(DialogResult.Cancel)
            Click(f.cmdPrintPreview)
            Assert.That(m.Seen.Count, [Is].EqualTo(1), "the preview, with no message before it")
        End Using
        Assert.That(pages, [Is].GreaterThan(0))
        Assert.That({Field(f, "NormalFontSize"), Field(f, "PrnPixelRatioX")}, [Is].EqualTo({9, 15}))
    End Sub

    <Test>
    Public Sub AdmissionFormListsTheCoursesAfterTheStartAndShowsASavedStudentAgain()
        Masters()
        ' The start, as StartTests runs it: a fresh main window, the connection closed, the log-on.
        Global.BriraTo.My.MyProject.Forms.MDIParent1 = Nothing
        DatabaseLibrary.G__CONNECTION.Close()
        Using New ModalAnswerer(New Action(Of Form)(Sub(l)
                                    DirectCast(l, frmLogin).txtUserID.Text = "ADMIN"
                                    DirectCast(l, frmLogin).txtPassword.Text = "admin"
                                    DirectCast(l, frmLogin).cmdOK.PerformClick()
                                End Sub))
            Assert.That(Global.BriraTo.My.MyProject.Forms.frmMenu.StartBehindLicence(), [Is].True)
        End Using
        DatabaseSetUp.ShowMainWindow()

        Global.BriraTo.My.MyProject.Forms.MDIParent1.AdmissionFormToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmAdmission)()
        Assert.That(f.cmbCourseCode.Items, Has.Member(Course))
        Assert.That(f.cmbSessionCode.Items, Has.Member(CStr(G__CUR_SESSIONCODE)))
        Assert.That(f.cmbCategory.Items, Has.Member(Category))
        Assert.That(f.cmbState.Items, Has.Member("Rajasthan"))
        f.cmbCourseCode.SelectedItem = Course
        f.cmbPart.SelectedItem = "NDB P1"
        f.CmbSub1.SelectedItem = "NDB1~NDB Hindi"
        f.txtStudentName.Text = "NDB Bela"
        f.txtFatherName.Text = "NDB Father"
        f.dtDOB.Value = #5/5/2005#
        f.cmbGender.SelectedItem = "Female"
        f.cmbState.SelectedItem = "Rajasthan"
        f.cmbCategory.SelectedItem = Category
        f.chkLinked.Checked = False
        Using m As New ModalAnswerer(DialogResult.Yes)
            Click(f.cmdSave)
            Assert.That(m.Seen.Count, [Is].EqualTo(1), "only the confirmation: " & String.Join(" / ", m.Seen))
        End Using
        Dim saved As Long = CLng(G_LASTREGNO)

        Dim again = Opened(Of frmAdmission)()
        Assert.That(again, [Is].Not.SameAs(f), "a new admission form follows the save")
        again.txtRegNumber.Text = CStr(saved)
        Raise(again.txtRegNumber, "LostFocus")
        Assert.That({again.txtStudentName.Text, again.cmbCourseCode.Text, again.cmbState.Text}, [Is].EqualTo({"NDB Bela", Course, "Rajasthan"}))
        Assert.That(again.chkHostel.Checked, [Is].False)
    End Sub

    ''' <summary>A course with no required document; its student is shown again.</summary>
    <Test>
    Public Sub AdmissionFormShowsAStudentOfACourseWithNoRequiredDocument()
        Masters()
        TestDb.Exec("Delete From P_RequiredDocument Where CourseCode=@p0", Course)
        Student()
        setDBHindsForAdmition()
        Global.BriraTo.My.MyProject.Forms.MDIParent1.AdmissionFormToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmAdmission)()
        f.txtRegNumber.Text = CStr(RegNo)
        Raise(f.txtRegNumber, "LostFocus")
        Assert.That({f.txtStudentName.Text, f.cmbCourseCode.Text, f.cmbState.Text}, [Is].EqualTo({"NDB Asha", Course, "Rajasthan"}))
    End Sub

    ''' <summary>A student with no citizenship or religion stored; the hint lists still fill.</summary>
    <Test>
    Public Sub HintListsLoadPastAStudentWithNoCitizenshipOrReligion()
        Masters()
        Student()
        TestDb.Exec("Update P_Student Set Citizenship=Null,Religion=Null Where Registration_No=@p0", RegNo)
        setDBHindsForAdmition()
        Assert.That(DBH_CourseCode, Has.Member(Course))
    End Sub

    <Test>
    Public Sub ChallanMadeByFeeReceiptIsListedByShowChalanDetails()
        Masters()
        Student()
        Fees()
        Global.BriraTo.My.MyProject.Forms.MDIParent1.FeeReceiptFnToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmFeeReceipt)()
        f.txtRegistrationNumber.Text = CStr(RegNo)
        Raise(f.txtRegistrationNumber, "LostFocus")
        f.ChkGenChalan.Checked = True
        Using m As New ModalAnswerer(DialogResult.Yes, Preview(), DialogResult.Cancel)
            Click(f.cmdSave)
            Assert.That(m.Seen.Count, [Is].EqualTo(3), "confirmation, print dialog, preview: " & String.Join(" / ", m.Seen))
        End Using

        Global.BriraTo.My.MyProject.Forms.MDIParent1.ShowChalanDetailsToolStripMenuItem.PerformClick()
        Dim c = Opened(Of frmShowChalanDetails)()
        Click(c.cmdShow)
        Dim row = c.DGV1.Rows.Cast(Of DataGridViewRow)().Single(Function(g) CLng(g.Cells(6).Value) = RegNo)
        Assert.That({row.Cells(1).Value, row.Cells(2).Value, row.Cells(4).Value, row.Cells(5).Value}, [Is].EqualTo({"UNPAID", 500.0, "", 0.0}))

        Click(c.cmdSend)
        Dim cells = LastSheet("Chalan Details")
        Dim r As Integer = 4
        Do Until Convert.ToString(cells.Range("H" & r).Value) = CStr(RegNo) OrElse Convert.ToString(cells.Range("A" & r).Value) = ""
            r += 1
        Loop
        Assert.That({Convert.ToString(cells.Range("T" & r).Value), Convert.ToString(cells.Range("V" & r).Value)}, [Is].EqualTo({"01-Jan 2000", "UNPAID"}))
    End Sub

    ''' <summary>Generate Challan again for the same student and installments: the fee receipt says the
    ''' challan is already made and saves no second one.</summary>
    <Test>
    Public Sub FeeReceiptMakesNoSecondChallanForTheSameInstallments()
        Masters()
        Student()
        Fees()
        Global.BriraTo.My.MyProject.Forms.MDIParent1.FeeReceiptFnToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmFeeReceipt)()
        f.txtRegistrationNumber.Text = CStr(RegNo)
        Raise(f.txtRegistrationNumber, "LostFocus")
        f.ChkGenChalan.Checked = True
        Using New ModalAnswerer(DialogResult.Yes, Preview(), DialogResult.Cancel)
            Click(f.cmdSave)
        End Using

        ' The fee receipt that opens after the challan.
        Dim again = Opened(Of frmFeeReceipt)()
        again.txtRegistrationNumber.Text = CStr(RegNo)
        Raise(again.txtRegistrationNumber, "LostFocus")
        again.ChkGenChalan.Checked = True
        Using m As New ModalAnswerer(MsgBoxResult.Ok, DialogResult.Yes, Preview(), DialogResult.Cancel)
            Click(again.cmdSave)
            Assert.That(m.Seen, Has.Some.Contains("Chalan Already Generated"))
        End Using
        Assert.That(TestDb.Value("Select Count(*) From P_BankChalan Where Registration_No=@p0 And Installment_no=1 And Installment_noTo=1", RegNo), [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub SetupKeepsVoucherPrintingOnLedger()
        Dim setup = Global.BriraTo.My.MyProject.Forms.MDIParent1.mnSetup
        Dim seen As New List(Of String)
        Try
            Using m As New ModalAnswerer(New Action(Of Form)(Sub(s)
                                             DirectCast(s, frmSetup).rdbLedger.Checked = True
                                             Click(DirectCast(s, frmSetup).cmdVoucherPrintingOn)
                                             Click(DirectCast(s, frmSetup).cmdExit)
                                         End Sub))
                setup.PerformClick()
                seen = m.Seen
            End Using
            Assert.That(seen.Count, [Is].EqualTo(1), "no message: " & String.Join(" / ", seen))

            Global.BriraTo.My.MyProject.Forms.frmSetup = Nothing
            Dim ledger As Boolean
            Using New ModalAnswerer(New Action(Of Form)(Sub(s)
                                        ledger = DirectCast(s, frmSetup).rdbLedger.Checked
                                        Click(DirectCast(s, frmSetup).cmdExit)
                                    End Sub))
                setup.PerformClick()
            End Using
            Assert.That(ledger, [Is].True, "the choice is there when Setup is opened again")
        Finally
            ' Dot Metrics again, as the program starts without the setting, for the tests that print vouchers.
            Using New ModalAnswerer(New Action(Of Form)(Sub(s)
                                        DirectCast(s, frmSetup).rdbDotMetrics.Checked = True
                                        Click(DirectCast(s, frmSetup).cmdVoucherPrintingOn)
                                        Click(DirectCast(s, frmSetup).cmdExit)
                                    End Sub))
                setup.PerformClick()
            End Using
        End Try
    End Sub

    <Test>
    Public Sub SetupSavesTheCurrentDatePolicyItShows()
        ' The schema's policy is Automatic; Setup is opened and that section saved as it is shown.
        Global.BriraTo.My.MyProject.Forms.frmSetup = Nothing
        Using New ModalAnswerer(New Action(Of Form)(Sub(s)
                                    Click(DirectCast(s, frmSetup).cmdCurDateSetup)
                                    Click(DirectCast(s, frmSetup).cmdExit)
                                End Sub))
            Global.BriraTo.My.MyProject.Forms.MDIParent1.mnSetup.PerformClick()
        End Using
        Assert.That(GetEnvironment("Cur_Date_Policy"), [Is].EqualTo("Automatic"))
    End Sub

    <Test>
    Public Sub RefundAppearsOnTheStudentsLedger()
        Masters()
        Student()
        Fees()
        TestDb.Exec("Insert Into P_FeeVoucher (FinYearCode,BookNo,VSrNo,V_No,V_Type,V_Date,SessionCode,CourseCode,Part_Seq_No,Registration_No,Installment_No,Installment_NoTo,UserCode,LastDateOfUpdation,CreateTimeStamp,Flag,Narration) " &
                    "Values (@p0,1,@p1,@p1,101,@p2,@p3,@p4,1,@p5,1,1,'ADMIN',@p2,@p2,'O','')", G__CUR_FINYEARCODE, FeeVoucherNo, G__CUR_DATE.Date, CShort(G__CUR_SESSIONCODE), Course, RegNo)
        TestDb.Exec("Insert Into P_FeeVoucherDetails (V_No,V_Type,Seq_No,FH_Code,Amt_Deposited) Values (@p0,101,91,@p1,500)", FeeVoucherNo, Head)

        Global.BriraTo.My.MyProject.Forms.MDIParent1.RefundVoucherToolStripMenuItem.PerformClick()
        Dim r = Opened(Of frmRefundVoucher)()
        r.txtRegistrationNumber.Text = CStr(RegNo)
        Raise(r.txtRegistrationNumber, "LostFocus")
        Using m As New ModalAnswerer(DialogResult.Yes, Preview(), DialogResult.Cancel)
            Click(r.cmdSave)
            Assert.That(m.Seen.Count, [Is].EqualTo(3), "confirmation, print dialog, preview: " & String.Join(" / ", m.Seen))
        End Using

        Dim ledger As frmStudentLedger = Nothing
        Using m As New ModalAnswerer(New Action(Of Form)(Sub(l)
                                         ledger = DirectCast(l, frmStudentLedger)
                                         ledger.txtRegNumber.Text = CStr(RegNo)
                                         Raise(ledger.txtRegNumber, "LostFocus")
                                         Click(ledger.cmdShow)
                                     End Sub), DialogResult.Cancel, DialogResult.Cancel)
            Global.BriraTo.My.MyProject.Forms.MDIParent1.StudentsLedgerToolStripMenuItem.PerformClick()
            Assert.That(m.Seen.Count, [Is].EqualTo(3), "the ledger, its preview, the ledger closed: " & String.Join(" / ", m.Seen))
        End Using
        Assert.That(Field(ledger, "TotSub"), [Is].EqualTo(500.0), "the refund's total in the ledger's payment section")
    End Sub

    <Test>
    Public Sub StudentsLedgerPrintsNothingForASessionTheStudentIsNotIn()
        Masters()
        Student()
        TestDb.Exec("Insert Into P_Session (SessionCode,SessionDesc) Values (25,'2025-2026')")
        Dim pages As Integer = 0
        Using m As New ModalAnswerer(New Action(Of Form)(Sub(l)
                                         Dim ledger = DirectCast(l, frmStudentLedger)
                                         AddHandler ledger.PD.PrintPage, Sub(s, e) pages += 1
                                         ledger.txtRegNumber.Text = CStr(RegNo)
                                         Raise(ledger.txtRegNumber, "LostFocus")
                                         ledger.cmbSessionCode.SelectedItem = CByte(25)
                                         Click(ledger.cmdShow)
                                     End Sub), MsgBoxResult.Ok, DialogResult.Cancel)
            Global.BriraTo.My.MyProject.Forms.MDIParent1.StudentsLedgerToolStripMenuItem.PerformClick()
            Assert.That(m.Seen, Has.Some.Contains("Wrong Registration Number."))
        End Using
        Assert.That(pages, [Is].EqualTo(0), "no ledger printed")
    End Sub

    ''' <summary>Twelve fee receipts printed on page lengths from the shortest the ledger's page setting keeps:
    ''' each page, with the totals, the other sections and the footer on it, ends above its bottom margin.</summary>
    <Test>
    Public Sub StudentsLedgerEndsEachPageAboveTheBottomMargin()
        Masters()
        Student()
        Fees()
        For i = 0 To 11
            TestDb.Exec("Insert Into P_FeeVoucher (FinYearCode,BookNo,VSrNo,V_No,V_Type,V_Date,SessionCode,CourseCode,Part_Seq_No,Registration_No,Installment_No,Installment_NoTo,UserCode,LastDateOfUpdation,CreateTimeStamp,Flag,Narration) " &
                        "Values (@p0,1,@p1,@p1,101,@p2,@p3,@p4,1,@p5,1,1,'ADMIN',@p2,@p2,'O','')", G__CUR_FINYEARCODE, FeeVoucherNo + i, G__CUR_DATE.Date, CShort(G__CUR_SESSIONCODE), Course, RegNo)
            TestDb.Exec("Insert Into P_FeeVoucherDetails (V_No,V_Type,Seq_No,FH_Code,Amt_Deposited) Values (@p0,101,91,@p1,500)", FeeVoucherNo + i, Head)
        Next
        Dim pages As Integer = 0
        Dim past As New List(Of String)
        Using m As New ModalAnswerer(New Action(Of Form)(Sub(l)
                                         Dim ledger = DirectCast(l, frmStudentLedger)
                                         ledger.txtRegNumber.Text = CStr(RegNo)
                                         Raise(ledger.txtRegNumber, "LostFocus")
                                         Click(ledger.cmdShow)
                                         ' Added after the form's own handler, so it sees where the form left each page: below its
                                         ' last line, or at the next page's top when it broke the page.
                                         Dim length As Integer
                                         AddHandler ledger.PD.PrintPage, Sub(s, e)
                                                                             pages += 1
                                                                             Dim y = CSng(Field(ledger, "YCo_ordinate"))
                                                                             If y > e.MarginBounds.Bottom Then past.Add("length " & length & ": " & y & " > " & e.MarginBounds.Bottom)
                                                                         End Sub
                                         ledger.PD.PrintController = New System.Drawing.Printing.PreviewPrintController
                                         For length = 550 To 900 Step 10
                                             ledger.PD.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("FullPage", 850, length)
                                             ledger.PD.Print()
                                         Next
                                     End Sub), DialogResult.Cancel, DialogResult.Cancel)
            Global.BriraTo.My.MyProject.Forms.MDIParent1.StudentsLedgerToolStripMenuItem.PerformClick()
            Assert.That(m.Seen.Count, [Is].EqualTo(3), "the ledger, its preview, the ledger closed: " & String.Join(" / ", m.Seen))
        End Using
        Assert.That(pages, [Is].GreaterThanOrEqualTo(36), "a page or more for each length")
        Assert.That(past, [Is].Empty)
    End Sub
End Class
