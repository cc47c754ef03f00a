Imports BriraTo
Imports System.Reflection

''' <summary>The arrear bill's Drawn total and its one saved bill, and Month
''' Wise Pay (Details) sent to Excel (the Summary's sheet is checked in PayrollTests), on two
''' employees paid 18,000 / 27,000 basic pay in January and February 2026 (and a third of their
''' category, C, paid nothing); and the bonus bill's one saved bill.</summary>
<TestFixture>
Public Class PayBillScreensTests
    Private Const A As Long = 99041, B As Long = 99042, C As Long = 99043

    ''' <summary>Ticks the test's two employees only in a screen's employee list.</summary>
    Private Shared Sub OnlyOurEmployees(ByVal f As Form)
        Dim list = DirectCast(f.GetType().GetField("frmObjEmpList", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), frmEmployeeList)
        For Each r As DataGridViewRow In list.Grid.Rows
            r.Cells(4).Value = (CLng(r.Cells(1).Value) = A Or CLng(r.Cells(1).Value) = B)
        Next
    End Sub

    <SetUp>
    Public Sub MakeRows()
        G__CURRENT_UID = "ADMIN" : G__CURRENT_UTYPE = "A"
        CleanUp()
        Value("Insert Into PS_Employee (Emp_ID,Emp_Name,Designation,Category,Department,BasicPay,GradePay,HRA,DOJ,IsGPFApplicable,IsNPSApplicable,Address,City,State,Contact_No1,Contact_No2,PAN_No,DOB,DOR) Values " &
              "(@p0,'Slip Test A','Lecturer','PSCAT','PSDEP',20000,2000,0,'2010-01-01','Y','Y','-','-','-','-','-','-','1980-01-01','2040-01-01')," &
              "(@p1,'Slip Test B','Clerk','PSCAT','PSDEP',30000,3000,0,'2010-01-01','N','Y','-','-','-','-','-','-','1980-01-01','2040-01-01')," &
              "(@p2,'Slip Test C','Clerk','PSCAT','PSDEP',30000,3000,0,'2010-01-01','N','Y','-','-','-','-','-','-','1980-01-01','2040-01-01')", A, B, C)
        For Each m In {1, 2}
            Value("Insert Into PS_PayBillEmpDetails (EmpID,P_Year,P_Mon) Values (@p0,2026,@p2),(@p1,2026,@p2)", A, B, m)
            Value("Insert Into PS_PayBillDetails (PayBillID,Emp_ID,P_Year,P_Mon,PayHead,PayAmt) Values ('PSPB' || @p2,@p0,2026,@p2,'PS Basic',18000),('PSPB' || @p2,@p1,2026,@p2,'PS Basic',27000)", A, B, m)
            Value("Insert Into PS_PayBillHeadDetails (PayBillID,PayHeadID,PH_Title,PH_SeqNo,IsPrintHeadTotal,ColumnWidth,IsPrintInPayBill,PHHeadType,Expression) Values " &
                  "('PSPB' || @p0,'PS Name','Name',1,'N',2000,'Y','S__','Emp_Name'),('PSPB' || @p0,'PS Basic','Basic Pay',2,'Y',1200,'Y','NE_','')", m)
        Next
        Value("Insert Into PS_ArrearSettingHead (ArrearFormatID,NetAmtHeadID,DistIncomeTaxHID,DistGPFHID,DistCashHID,DistEduCess,DistTotTax,DistEPF,ArrearBillTitle) Values ('PSARR','PS Net','PS Tax','PS GPFA','PS Cash','PS Cess','PS TotTax','PS EPF','Slip arrear bill')")
        Value("Insert Into PS_ArrearBillSetting (ArrearFormatID,PayHeadID,PH_Title,PH_SeqNo,IsPrintInPayBill,IsPrintHeadTotal,IsRoundOff,IsEffectedOnAttendance,ColumnWidth,PHHeadType,Expression,Due_Drawn) Values " &
              "('PSARR','PS Name','Name',1,'Y','N','N','N',2000,'S__','','.')," &
              "('PSARR','PS Basic','Basic Due',2,'Y','Y','N','N',1200,'NE_','BasicPay','Due')," &
              "('PSARR','PS Basic','Basic Drawn',3,'Y','Y','N','N',1200,'NE_','','Drawn')," &
              "('PSARR','PS Net','Net Arrear',4,'Y','Y','N','N',1200,'NE_','BasicPay - PS Basic','.')," &
              "('PSARR','PS GPFA','GPF',5,'Y','Y','N','N',1200,'ND_','0','.')," &
              "('PSARR','PS Cash','Cash',6,'Y','Y','N','N',1200,'ND_','0','.')")
        Value("Insert Into PS_BonusSettingHead (BonusFormatID,NetAmtHeadID,DistIncomeTaxHID,DistGPFHID,DistCashHID,DistEduCess,DistTotTax,DistEPF,BonusBillTitle) Values ('PSBON','PS Bonus','PS Tax','PS GPFB','PS CashB','PS Cess','PS TotTax','PS EPF','Slip bonus bill')")
        Value("Insert Into PS_BonusBillSetting (BonusFormatID,PayHeadID,PH_Title,PH_SeqNo,IsPrintInPayBill,IsPrintHeadTotal,IsRoundOff,IsEffectedOnAttendance,ColumnWidth,PHHeadType,Expression) Values " &
              "('PSBON','PS Name','Name',1,'Y','N','N','N',2000,'S__','')," &
              "('PSBON','PS Bonus','Bonus',2,'Y','Y','Y','N',1200,'NE_','PS Basic * 8.33 / 100')," &
              "('PSBON','PS CashB','Cash',3,'Y','Y','N','N',1200,'ND_','0')")
    End Sub

    <TearDown>
    Public Sub CleanUp()
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) TypeOf x Is frmArrearBill OrElse TypeOf x Is frmBonusBil OrElse TypeOf x Is frmPayBillMonthWiseReport OrElse TypeOf x Is frmPayBillMonthWiseDetailReport).ToList()
            f.Close()
        Next
        Application.DoEvents()
        If Not BriraTo.My.MyProject.Forms.MDIParent1.Visible Then DatabaseSetUp.ShowMainWindow()
        Value("Delete From PS_Employee Where Emp_ID In (@p0,@p1,@p2)", A, B, C)
        For Each t In {"PS_PayBillEmpDetails Where EmpID", "PS_PayBillDetails Where Emp_ID", "PS_ArrearBillDetails Where Emp_ID", "PS_BonusBillDetails Where Emp_ID", "PS_GPFPostedAmount Where EmpID", "PS_CashPostedAmount Where EmpID"}
            Value("Delete From " & t & " In (@p0,@p1,@p2)", A, B, C)
        Next
        Value("Delete From PS_PayBillHeadDetails Where PayBillID Like 'PSPB%'")
        DeleteBillFormats("PSARR", "PSBON")
    End Sub

    ''' <summary>The Arrear Bill screen from its menu item, showing a new bill of January to February.</summary>
    Private Shared Function ShownNewArrearBill() As frmArrearBill
        BriraTo.My.MyProject.Forms.MDIParent1.mnArrearBill.PerformClick()
        Dim f = Shown(Of frmArrearBill)()
        f.cmbArrearFormatID.SelectedIndex = -1
        f.cmbArrearFormatID.SelectedItem = "PSARR"
        f.dtBillFrom.Value = #1/1/2026# : f.dtBillTo.Value = #2/1/2026# : f.dtPostOn.Value = #3/1/2026#
        Raise(f.dtBillTo, "LostFocus")
        OnlyOurEmployees(f)
        f.cmdShowBill.PerformClick()
        Return f
    End Function

    <Test>
    Public Sub AnEditedDrawnMonthMovesTheDrawnAndGrandTotals()
        Dim f = ShownNewArrearBill()
        Dim g = f.Grid
        Dim ra = RowOf(g, A)
        Dim drawnFeb = Col(g, 5, "Drawn", 3, "Feb-2026"), drawnTot = Col(g, 5, "Drawn", 6, "T"), dueTot = Col(g, 5, "Due", 6, "T")
        g.Row = ra : g.Col = drawnFeb
        f.TxtTemp.Text = "17500"
        Assert.That({g.TextMatrix(ra, drawnTot), g.TextMatrix(g.Rows - 1, drawnTot), g.TextMatrix(ra, dueTot)},
                    [Is].EqualTo({FormatNum(35500, 2), FormatNum(35500 + 54000, 2), FormatNum(40000, 2)}), "18,000 + 17,500 drawn; the due total stays")
    End Sub

    <Test>
    Public Sub TheOneSavedArrearBillOpensWithItsEmployees()
        Dim f = ShownNewArrearBill()
        Using m As New ModalAnswerer(MsgBoxResult.Ok, MsgBoxResult.Ok, DialogResult.Yes)
            f.cmdSave.PerformClick()
        End Using
        Dim billID As String = Value("Select ArrearBillID From PS_ArrearBillHead Where ArrearFormatID='PSARR'")
        Assert.That(Value("Select Count(Distinct Emp_ID) From PS_ArrearBillDetails Where ArrearBillID=@p0", billID), [Is].EqualTo(2))
        f.Close()
        Application.DoEvents()
        If Not BriraTo.My.MyProject.Forms.MDIParent1.Visible Then DatabaseSetUp.ShowMainWindow()

        BriraTo.My.MyProject.Forms.MDIParent1.mnArrearBill.PerformClick()
        Dim again = Shown(Of frmArrearBill)()
        Assert.That(again.cmbReferenceID.Text, [Is].EqualTo(billID), "the list shows the saved bill")
        Raise(again.rbOldBill, "Click")
        again.cmdShowBill.PerformClick()
        Dim g = again.Grid
        Dim netTot = Col(g, 0, "PS Net", 6, "T")
        Assert.That({again.txtOperation.Text, again.txtBillTitle.Text, g.TextMatrix(RowOf(g, A), netTot), g.TextMatrix(RowOf(g, B), netTot), g.TextMatrix(g.Rows - 1, netTot)},
                    [Is].EqualTo({"MODIFY", "Slip arrear bill", FormatNum(4000, 2), FormatNum(6000, 2), FormatNum(10000, 2)}))
    End Sub

    <Test>
    Public Sub TheOneSavedBonusBillOpensWithItsEmployees()
        BriraTo.My.MyProject.Forms.MDIParent1.mnBonusBill.PerformClick()
        Dim f = Shown(Of frmBonusBil)()
        f.cmbBonusFormatID.SelectedIndex = -1
        f.cmbBonusFormatID.SelectedItem = "PSBON"
        f.dtBonusMonthYear.Value = #1/1/2026#
        f.cmbCategory.SelectedItem = "PSCAT"
        OnlyOurEmployees(f)
        f.cmdShowBill.PerformClick()
        Using m As New ModalAnswerer(MsgBoxResult.Ok, DialogResult.Yes)
            f.cmdSave.PerformClick()
        End Using
        Dim billID As String = Value("Select BonusBillID From PS_BonusBillHead Where BonusFormatID='PSBON'")
        f.Close()
        Application.DoEvents()
        If Not BriraTo.My.MyProject.Forms.MDIParent1.Visible Then DatabaseSetUp.ShowMainWindow()

        BriraTo.My.MyProject.Forms.MDIParent1.mnBonusBill.PerformClick()
        Dim again = Shown(Of frmBonusBil)()
        Assert.That(again.cmbReferenceID.Text, [Is].EqualTo(billID), "the list shows the saved bill")
        Raise(again.rbOldBill, "Click")
        again.cmdShowBill.PerformClick()
        Dim g = again.Grid
        Dim bonus = Col(g, 0, "PS Bonus", 9, "Bonus")
        ' 8.33% of January's basic pay, to the rupee; C is not on the bill.
        Assert.That({again.txtOperation.Text, g.Rows - g.FixedRows, RowOf(g, C), g.TextMatrix(RowOf(g, A), bonus), g.TextMatrix(RowOf(g, B), bonus), g.TextMatrix(g.Rows - 1, bonus)},
                    [Is].EqualTo({"MODIFY", 3, -1, FormatNum(1499, 2), FormatNum(2249, 2), FormatNum(3748, 2)}))
    End Sub

    <Test>
    Public Sub MonthWisePayDetailsInExcelKeepTheMonthColumn()
        BriraTo.My.MyProject.Forms.MDIParent1.MonthWisePayDetailsToolStripMenuItem.PerformClick()
        Dim f = Shown(Of frmPayBillMonthWiseDetailReport)()
        f.dtFrom.Value = #1/1/2026# : f.dtTo.Value = #2/1/2026#
        Raise(f.dtTo, "LostFocus")
        OnlyOurEmployees(f)
        f.cmdSend.PerformClick()
        Dim xl = LastSheet("Pay Bill Month Wise Detail Report")
        Dim aFirst As Boolean = xl.Range("C4").Value = A
        Assert.That({xl.Range("C3").Value, xl.Range("N3").Value, xl.Range("O3").Value, xl.Range("N4").Value, xl.Range("N5").Value, xl.Range("N6").Value, xl.Range("O6").Value, xl.Range("N9").Value},
                    [Is].EqualTo({"Employee ID", "Month", "Basic Pay", "Jan 2026", "Feb 2026", "TOTAL", If(aFirst, 36000, 54000), "TOTAL"}))
    End Sub

    <Test>
    Public Sub MonthWisePayDetailsOfATextHeadAloneGoToExcel()
        BriraTo.My.MyProject.Forms.MDIParent1.MonthWisePayDetailsToolStripMenuItem.PerformClick()
        Dim f = Shown(Of frmPayBillMonthWiseDetailReport)()
        f.dtFrom.Value = #1/1/2026# : f.dtTo.Value = #2/1/2026#
        Raise(f.dtTo, "LostFocus")
        ' The focus leaves the date pickers first, as a user's click does; their LostFocus refreshes the lists.
        f.cmdSend.Focus()
        Application.DoEvents()
        OnlyOurEmployees(f)
        ' Only the Name head is ticked, so the grid has no Month column.
        Dim heads = DirectCast(f.GetType().GetField("frmObjPHHeads", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), frmColumnSetting)
        For Each r As DataGridViewRow In heads.Grid.Rows
            r.Cells(5).Value = (Trim(r.Cells(1).Value) = "PS Name")
        Next
        Dim sheets As Integer = New IO.DirectoryInfo(ExcelFolder()).GetFiles("* Pay Bill Month Wise Detail Report *").Length
        f.cmdSend.PerformClick()
        Assert.That(New IO.DirectoryInfo(ExcelFolder()).GetFiles("* Pay Bill Month Wise Detail Report *").Length, [Is].GreaterThan(sheets), "a sheet is written")
        Dim xl = LastSheet("Pay Bill Month Wise Detail Report")
        ' Each employee's block is a row per month and a total row; no employee details follow the name.
        Assert.That({xl.Range("B3").Value, xl.Range("C3").Value, xl.Range("A4").Value, xl.Range("A7").Value}, [Is].EqualTo({"Name", Nothing, "1", "2"}))
    End Sub
End Class

''' <summary>Marks Entry, Verification Sheet and Admit Card printing, and the
''' Daily Attendance Entry, on four students of one class.</summary>
<TestFixture>
Public Class ExaminationScreensTests
    Private Const Course As String = "PXC"
    Private Const First As Long = 9600001
    Private Const ExamSeq As Long = 960001
    ''' <summary>The references that Nominal Roll and Nominal Roll Emprovment give this class's rolls.</summary>
    Private Shared Function OurRolls() As String
        Return Trim(CStr(G__CUR_SESSIONCODE)) & ":" & Course & ":%"
    End Function

    ''' <summary>The most pages that a layout of Print Preview asks for, a page that fails included
    ''' (Mono's preview may lay the document out again, and shows a failed page as an error). The
    ''' pages are counted by QueryPageSettings, which comes before each page's PrintPage.</summary>
    Private Shared Function PreviewPages(ByVal pd As System.Drawing.Printing.PrintDocument, ByVal preview As Button) As Integer
        Dim layouts As New List(Of Integer)
        Dim count As System.Drawing.Printing.QueryPageSettingsEventHandler = Sub(s, e) layouts(layouts.Count - 1) += 1
        Dim restart As System.Drawing.Printing.PrintEventHandler = Sub(s, e) layouts.Add(0)
        AddHandler pd.BeginPrint, restart
        AddHandler pd.QueryPageSettings, count
        Using m As New ModalAnswerer(DialogResult.Cancel)
            preview.PerformClick()
        End Using
        RemoveHandler pd.QueryPageSettings, count
        RemoveHandler pd.BeginPrint, restart
        Return layouts.Max()
    End Function

    <SetUp>
    Public Sub MakeRows()
        DatabaseSetUp.AsAdmin()
        CleanUp()
        TestDb.Exec("Insert Into P_Course (CourseCode,Course_Desc,Active,IsSemesterSys) Values (@p0,'PX course','Y','N')", Course)
        TestDb.Exec("Insert Into P_Course_Part (CourseCode,Part,Part_Seq_No) Values (@p0,'PX P1',1)", Course)
        For i As Integer = 0 To 3
            TestDb.Exec("Insert Into P_Student (Registration_No,StudentName,FatherName,MotherName,DOB,Enrollment_No,EnrollmentType,CourseCode,Status) Values (@p0,@p1,'PX Father','PX Mother','2000-01-01',@p2,'Regular',@p3,'Continue')",
                        First + i, "PX Student " & (i + 1), "PXE" & (i + 1), Course)
            TestDb.Exec("Insert Into P_StudentInPart (Registration_No,Part_Seq_No,SessionCode,PartSection) Values (@p0,1,@p1,'Z')", First + i, CShort(G__CUR_SESSIONCODE))
            TestDb.Exec("Insert Into P_NominalRollDetails (RefNo,RegNo,SrNo) Values ('PXREF',@p0,@p1)", First + i, CShort(i + 1))
        Next
        TestDb.Exec("Insert Into P_NominalRollTitle (RefNo,SessionCode,CourseCode,Part_Seq_No,SemesterNo,NoOfPapers,NoOfOptionalPapers,NominalRollType) Values ('PXREF',@p0,@p1,1,0,0,0,'Regular')", CShort(G__CUR_SESSIONCODE), Course)
    End Sub

    <TearDown>
    Public Sub CleanUp()
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) TypeOf x Is frmExamMarks OrElse TypeOf x Is frmVerificationSheetPrinting OrElse TypeOf x Is frmAdmitCardPrinting OrElse TypeOf x Is frmDailyAttendanceSheet OrElse TypeOf x Is frmNominalRole OrElse TypeOf x Is frmNominalRollEmprove).ToList()
            f.Dispose()
        Next
        Application.DoEvents()
        If Not BriraTo.My.MyProject.Forms.MDIParent1.Visible Then DatabaseSetUp.ShowMainWindow()
        TestDb.Exec("Delete From P_ExamMarks Where ExamSeqID=@p0", ExamSeq)
        TestDb.Exec("Delete From P_ExamSubjects Where ExamSeqID=@p0", ExamSeq)
        TestDb.Exec("Delete From P_Exams Where ExamSeqID=@p0", ExamSeq)
        TestDb.Exec("Delete From P_SubjectsChoosen Where Registration_No Between @p0 And @p1", First, First + 99)
        TestDb.Exec("Delete From P_NominalRollDetails Where RefNo='PXREF' Or RefNo Like @p0", OurRolls)
        TestDb.Exec("Delete From P_NominalRollTitle Where RefNo='PXREF' Or RefNo Like @p0", OurRolls)
        TestDb.Exec("Delete From P_NominalRollEmprovDetails Where RefNo Like @p0", OurRolls)
        TestDb.Exec("Delete From P_NominalRollEmprovTitle Where RefNo Like @p0", OurRolls)
        TestDb.Exec("Delete From P_Course_Subject Where CourseCode=@p0", Course)
        TestDb.Exec("Delete From P_VeiwLayoutSetting Where ViewName='Verification Sheet' And FieldName='Course Code'")
        TestDb.Exec("Delete From P_StudentInPart Where Registration_No Between @p0 And @p1", First, First + 99)
        TestDb.Exec("Delete From P_Student Where Registration_No Between @p0 And @p1", First, First + 99)
        TestDb.Exec("Delete From P_Course_Part Where CourseCode=@p0", Course)
        TestDb.Exec("Delete From P_Course Where CourseCode=@p0", Course)
    End Sub

    <Test>
    Public Sub MarksEntryTakesMarksAfterTheExamIsChosen()
        TestDb.Exec("Insert Into P_Exams (ExamSeqID,SessionCode,ExamName,ExamType,CourseCode,Part_Seq_No) Values (@p0,@p1,'PX Test','University',@p2,1)", ExamSeq, CShort(G__CUR_SESSIONCODE), Course)
        TestDb.Exec("Insert Into P_ExamSubjects (ExamSeqID,SubjectCode,MaxMarks,PassingMarks) Values (@p0,'PXS1',100,33)", ExamSeq)
        TestDb.Exec("Insert Into P_SubjectsChoosen (Registration_No,Part_Seq_No,SemesterNo,SubjectCode) Values (@p0,1,0,'PXS1')", First)
        BriraTo.My.MyProject.Forms.MDIParent1.MarksEntryToolStripMenuItem.PerformClick()
        Dim f = Shown(Of frmExamMarks)()
        f.cmbCourseCode.SelectedItem = Course
        f.cmbPart.SelectedItem = "PX P1"
        f.cmbExamName.SelectedItem = "PX Test"
        Dim g = f.Grid
        Assert.That({g.TextMatrix(4, 9), g.TextMatrix(5, 5), g.Row, g.Col, f.TxtTemp.ReadOnly}, [Is].EqualTo({"PXS1", CStr(First), 5, 9, False}), "the editor on the first student's subject")
        f.TxtTemp.Text = "45"
        Using m As New ModalAnswerer(DialogResult.Yes)
            f.cmdSave.PerformClick()
        End Using
        Assert.That(Value("Select ObtMarks From P_ExamMarks Where ExamSeqID=@p0 And Registration_No=@p1 And SubjectCode='PXS1'", ExamSeq, First), [Is].EqualTo(45))
    End Sub

    <Test>
    Public Sub VerificationSheetWhoseStudentsFillTheLastPagePreviews()
        ' The course code in the sheet's title, read from the row the page begins with.
        TestDb.Exec("Insert Into P_VeiwLayoutSetting (ViewName,FieldName,LeftPosition,TopPositon,Width,Height,Alignment,FontName,FontSize,IsBold,IsItalic,IsUnderline,FontColourR,FontColourG,FontColourB) " &
                    "Values ('Verification Sheet','Course Code',10,10,200,30,'Left','Arial',10,'N','N','N',0,0,0)")
        BriraTo.My.MyProject.Forms.MDIParent1.MNVerificationSheetPrinting.PerformClick()
        Dim f = Shown(Of frmVerificationSheetPrinting)()
        f.cmbReferenceID.SelectedItem = "PXREF"
        f.cmdShowList.PerformClick()
        Assert.That(f.Grid.RowCount, [Is].EqualTo(4))
        Assert.That(PreviewPages(f.PD, f.cmdPrintPreview), [Is].EqualTo(1), "four students, four cards to a page by default")
    End Sub

    <Test>
    Public Sub AdmitCardsThatFillTheLastPageTakeNoBlankPage()
        BriraTo.My.MyProject.Forms.MDIParent1.MNAdmitCardPrinting.PerformClick()
        Dim f = Shown(Of frmAdmitCardPrinting)()
        f.cmbReferenceID.SelectedItem = "PXREF"
        f.cmdShowList.PerformClick()
        Assert.That(f.Grid.RowCount, [Is].EqualTo(4))
        Assert.That(PreviewPages(f.PD, f.cmdPrintPreview), [Is].EqualTo(1), "four students, two by two cards to a page by default")
    End Sub

    <Test>
    Public Sub ANewNominalRollAfterADeletedOneTakesAReferenceOfItsOwn()
        ' Beside PXREF, rolls 2 and 3 were saved and roll 2 deleted: a count of the rolls gave 3 again.
        Dim third As String = Trim(CStr(G__CUR_SESSIONCODE)) & ":" & Course & ":PX P1:3"
        TestDb.Exec("Insert Into P_NominalRollTitle (RefNo,SessionCode,CourseCode,Part_Seq_No,SemesterNo,NoOfPapers,NoOfOptionalPapers,NominalRollType) Values (@p0,@p1,@p2,1,0,0,0,'REGULAR')", third, CShort(G__CUR_SESSIONCODE), Course)
        TestDb.Exec("Update P_Student Set Gender='Male',Category='GEN' Where Registration_No=@p0", First)
        BriraTo.My.MyProject.Forms.MDIParent1.NominalRollToolStripMenuItem.PerformClick()
        Dim f = Shown(Of frmNominalRole)()
        f.cmbCourseCode.SelectedItem = Course
        f.CmbCPart.SelectedItem = "PX P1"
        f.txtRegNumber.Text = CStr(First)
        f.cmdAddToList.PerformClick()
        Using m As New ModalAnswerer(DialogResult.Yes)
            f.cmdSave.PerformClick()
        End Using
        Assert.That(Value("Select Count(*) From P_NominalRollTitle Where RefNo Like @p0", OurRolls), [Is].EqualTo(2))
        Assert.That(Value("Select Count(*) From P_NominalRollTitle Where RefNo=@p0", third), [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub ANewEmprovmentRollAfterADeletedOneTakesAReferenceOfItsOwn()
        ' Rolls 1 and 2 were saved and roll 1 deleted: a count of the rolls gave 2 again.
        Dim second As String = Trim(CStr(G__CUR_SESSIONCODE)) & ":" & Course & ":PX P1:2"
        TestDb.Exec("Insert Into P_NominalRollEmprovTitle (RefNo,SessionCode,CourseCode,Part_Seq_No,SemesterNo,NoOfPapers) Values (@p0,@p1,@p2,1,0,3)", second, CShort(G__CUR_SESSIONCODE), Course)
        TestDb.Exec("Insert Into P_Course_Subject (CourseCode,Part_Seq_No,SemesterNo,SubjectCode,SeqNo,SubjectName) Values (@p0,1,0,'PXS1',1,'PX Subject')", Course)
        TestDb.Exec("Insert Into P_SubjectsChoosen (Registration_No,Part_Seq_No,SemesterNo,SubjectCode) Values (@p0,1,0,'PXS1')", First)
        TestDb.Exec("Update P_Student Set Gender='Male',Category='GEN' Where Registration_No=@p0", First)
        BriraTo.My.MyProject.Forms.MDIParent1.mnNominalRollEmprovment.PerformClick()
        Dim f = Shown(Of frmNominalRollEmprove)()
        f.cmbCourseCode.SelectedItem = Course
        f.CmbCPart.SelectedItem = "PX P1"
        f.txtRegNumber.Text = CStr(First)
        Raise(f.txtRegNumber, "LostFocus")
        f.lstSubject.SelectedIndex = 0
        f.cmdAddToList.PerformClick()
        Using m As New ModalAnswerer(DialogResult.Yes)
            f.cmdSave.PerformClick()
        End Using
        Assert.That(Value("Select Count(*) From P_NominalRollEmprovTitle Where RefNo Like @p0", OurRolls), [Is].EqualTo(2))
        Assert.That(Value("Select Count(*) From P_NominalRollEmprovTitle Where RefNo=@p0", second), [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub DailyAttendanceSaveBeforeShowAsksForTheStudents()
        BriraTo.My.MyProject.Forms.MDIParent1.MNDailyAttendanceEntry.PerformClick()
        Dim f = Shown(Of frmDailyAttendanceSheet)()
        Using m As New ModalAnswerer(MsgBoxResult.Ok, MsgBoxResult.Ok)
            f.cmdSave.PerformClick()
            Assert.That(m.Seen.Count, [Is].EqualTo(1))
            Assert.That(m.Seen(0), Does.EndWith("Show the students of a class first."))
        End Using
    End Sub
End Class
