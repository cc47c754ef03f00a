Imports BriraTo
Imports System.Reflection

''' <summary>Fee screens, each opened from its menu item on three
''' students of one course: fee receipts on 10-Dec-2026 of 3,000 and of 3,500 less a 1,500
''' scholarship, one on 12-Dec-2026 of 1,000 and a cancelled one of 999; a bank challan.</summary>
<TestFixture>
Public Class FeeScreensTests
    Private Const Course As String = "FSLC"
    Private Const Category As String = "FSLCat"
    Private Const Challan As Long = 9300050
    Private ReadOnly Main As MDIParent1 = Global.BriraTo.My.MyProject.Forms.MDIParent1
    Private written As String()

    ''' <summary>The rows (column letter -> text) of the one sheet with this caption that the Excel
    ''' stand-in wrote since the test began.</summary>
    Private Function Sheet(ByVal caption As String) As List(Of Dictionary(Of String, String))
        Dim files = IO.Directory.GetFiles(ExcelFolder(), "*.xml").Except(written).Where(Function(p) IO.Path.GetFileName(p).Contains(" " & caption & " ")).ToList()
        Assert.That(files, Has.Count.EqualTo(1), "one workbook """ & caption & """ written")
        Dim cells = New Microsoft.Office.Interop.Excel.Application().Workbooks.Open(files(0)).Worksheets(1).Cells
        Dim rows As New List(Of Dictionary(Of String, String))
        For r As Integer = 1 To 40
            Dim row As New Dictionary(Of String, String)
            For c As Integer = Asc("A") To Asc("Z")
                row(Chr(c)) = Convert.ToString(cells.Range(Chr(c) & r).Value)
            Next
            rows.Add(row)
        Next
        Return rows
    End Function

    ''' <summary>The cells of a sheet's row under the captions of the header row that begins with
    ''' firstCaption.</summary>
    Private Shared Function Under(ByVal rows As List(Of Dictionary(Of String, String)), ByVal firstCaption As String, ByVal row As Dictionary(Of String, String), ParamArray captions() As String) As String()
        Dim header = rows.First(Function(r) r("A") = firstCaption)
        Return captions.Select(Function(c) row(header.First(Function(h) h.Value = c).Key)).ToArray()
    End Function

    Private Shared Sub Voucher(ByVal vNo As Long, ByVal day As Date, ByVal regNo As Long, ByVal flag As String, ParamArray heads() As Object)
        TestDb.Exec("Insert Into P_FeeVoucher (FinYearCode,BookNo,VSrNo,V_No,V_Type,V_Date,SessionCode,CourseCode,Part_Seq_No,Registration_No,Installment_No,Installment_NoTo,UserCode,CreateTimeStamp,Flag,Narration) " &
                    "Values (2026,1,@p0 - 9300000,@p0,101,@p1,26,@p2,1,@p3,1,1,'ADMIN',@p1,@p4,'-')", vNo, day, Course, regNo, flag)
        For i As Integer = 0 To heads.Length - 1 Step 2
            TestDb.Exec("Insert Into P_FeeVoucherDetails (V_No,V_Type,Seq_No,FH_Code,Amt_Deposited) Values (@p0,101,@p1,@p2,@p3)", vNo, CShort(i \ 2 + 1), heads(i), CDbl(heads(i + 1)))
        Next
    End Sub

    <SetUp>
    Public Sub MakeRows()
        DatabaseSetUp.AsAdmin()
        CleanUp()
        IO.Directory.CreateDirectory(ExcelFolder())
        written = IO.Directory.GetFiles(ExcelFolder(), "*.xml")
        TestDb.Exec("Insert Into P_Category (CategoryName,SeqNo,Active) Values (@p0,94,'Y')", Category)
        TestDb.Exec("Insert Into P_FeeHeads (FH_Code,FH_Desc,FH_Type,Active) Values ('FSLT','FSL Tuition','F','Y'),('FSLL','FSL Library','F','Y'),('FSLS','FSL Scholarship','C','Y')")
        TestDb.Exec("Insert Into P_FH_InVoucher (SessionCode,V_Type,FH_Code,Sequence_No,GroupTitle,GroupSeqNo) Values (26,101,'FSLT',1,'FSL',0),(26,101,'FSLL',2,'FSL',0),(26,101,'FSLS',3,'FSL',0)")
        TestDb.Exec("Insert Into P_Course (CourseCode,Course_Desc,Active) Values (@p0,'FSL course','Y')", Course)
        TestDb.Exec("Insert Into P_Course_Part (CourseCode,Part,Part_Seq_No,PrintSubjectsOnVoucher) Values (@p0,'FSL P1',1,0)", Course)
        TestDb.Exec("Insert Into P_Installment (SessionCode,V_Type,CourseCode,Part_Seq_No,Installment_No,InstallmentDate,Inst_Description) Values (26,101,@p0,1,1,'2026-07-01','FSL first')", Course)
        TestDb.Exec("Insert Into P_AmountInFH (SessionCode,V_Type,FH_Code,CourseCode,Part_Seq_No,Installment_No,Amt_Charges,Gender,Category,EnrollType) Values " &
                    "(26,101,'FSLT',@p0,1,1,3000,'Male',@p1,'Regular'),(26,101,'FSLL',@p0,1,1,500,'Male',@p1,'Regular')", Course, Category)
        For i As Integer = 1 To 3
            TestDb.Exec("Insert Into P_Student (Registration_No,StudentName,FatherName,Gender,CourseCode,SessionCode,Status,EnrollmentType,Category,DOB) " &
                        "Values (@p0,@p1,'FSL Father','Male',@p2,26,'Continue','Regular',@p3,'2005-01-01')", 9300000L + i, "FSL Student " & i, Course, Category)
            TestDb.Exec("Insert Into P_StudentInPart (Registration_No,Part_Seq_No,SessionCode,PartSection) Values (@p0,1,26,'A')", 9300000L + i)
        Next
        Voucher(9300011, #12/10/2026#, 9300001, "O", "FSLT", 2500, "FSLL", 500)
        Voucher(9300012, #12/10/2026#, 9300002, "O", "FSLT", 3000, "FSLL", 500, "FSLS", 1500)
        Voucher(9300013, #12/12/2026#, 9300003, "O", "FSLT", 1000)
        Voucher(9300014, #12/12/2026#, 9300003, "C", "FSLT", 999)
    End Sub

    <TearDown>
    Public Sub CleanUp()
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) TypeOf x Is frmFeeCompWithCat OrElse TypeOf x Is frmSummaryFeeRegister OrElse TypeOf x Is frmDetailFeeRegister OrElse
                                                                   TypeOf x Is frmFeeReceipt OrElse TypeOf x Is frmFeeReceipt_Gen OrElse TypeOf x Is frmFeeDistributionSetting OrElse TypeOf x Is frmCardPrinting OrElse TypeOf x Is frmFeeAdjustment OrElse TypeOf x Is frmDefaulterList).ToList()
            f.Dispose()
        Next
        Application.DoEvents()
        If Not Main.Visible Then DatabaseSetUp.ShowMainWindow()
        TestDb.Exec("Delete From P_FeeAdjustment Where Registration_No Between 9300000 And 9300099")
        TestDb.Exec("Delete From P_FeeVoucherDetails Where V_No Between 9300000 And 9300099")
        TestDb.Exec("Delete From P_FeeVoucher Where V_No Between 9300000 And 9300099")
        TestDb.Exec("Delete From P_BankChalan Where ChalanNo=@p0", Challan)
        TestDb.Exec("Delete From P_VeiwLayoutSetting Where ViewName='Identity Card' And FieldName='Registration No.'")
        TestDb.Exec("Delete From P_StudentInPart Where Registration_No Between 9300000 And 9300099")
        TestDb.Exec("Delete From P_Student Where Registration_No Between 9300000 And 9300099")
        For Each table In {"P_AmountInFH", "P_Installment", "P_Course_Part", "P_Course"}
            TestDb.Exec("Delete From " & table & " Where CourseCode=@p0", Course)
        Next
        TestDb.Exec("Delete From P_FH_InVoucher Where FH_Code Like 'FSL%'")
        TestDb.Exec("Delete From P_FeeHeads Where FH_Code Like 'FSL%'")
        TestDb.Exec("Delete From P_Category Where CategoryName=@p0", Category)
    End Sub

    <Test>
    Public Sub FeeDifferenceListTotalsEveryFeeHeadColumn()
        Main.MNFeeDifferenceList.PerformClick()
        Dim f = Opened(Of frmFeeCompWithCat)()
        f.cmbCategory.Text = Category
        f.cmbCategoryWith.Text = Category
        f.cmbCourseCode.Text = Course
        Click(f.cmdSend)
        Dim xl = Sheet("List of Students")
        Dim total = xl.Single(Function(r) r("G") = "Tot.Diff. Amt.->")
        Assert.That(Under(xl, "Sr.No.", total, "FSL Tuition", "FSL Library", "FSL Scholarship", "TOTAL"), [Is].EqualTo({FormatNum(2500, 2), FormatNum(500, 2), FormatNum(-1500, 2), FormatNum(1500, 2)}),
                    "tuition 3,000 due from each less 6,500 paid; library 500 unpaid; the scholarship; the row's total")
    End Sub

    <Test>
    Public Sub SummaryFeeRegisterTakesAConcessionOffTheCollection()
        Main.MNSummaryFeeRegister.PerformClick()
        Dim f = Opened(Of frmSummaryFeeRegister)()
        f.dtFrom.Value = #12/10/2026#
        f.dtTo.Value = #12/12/2026#
        f.cmbUser.Text = "All"
        Click(f.cmdSenToExcel)
        Dim xl = Sheet("Fee Summary Register")
        Dim row = xl.Single(Function(r) r("A") = Course)
        Assert.That(Under(xl, "Course", row, "FSL Tuition", "FSL Library", "FSL Scholarship", "TOTAL"), [Is].EqualTo({FormatNum(6500, 2), FormatNum(1000, 2), FormatNum(-1500, 2), FormatNum(6000, 2)}),
                    "the scholarship taken off, as the Details register does; not the cancelled receipt")
    End Sub

    <Test>
    Public Sub SummaryFeeRegisterSendsTheVoucherChosenAfterTheScreenOpened()
        Main.MNSummaryFeeRegister.PerformClick()
        Dim f = Opened(Of frmSummaryFeeRegister)()
        f.dtFrom.Value = #12/10/2026#
        f.dtTo.Value = #12/12/2026#
        f.cmbUser.Text = "All"
        f.cmbVoucher.Text = "Fee Receipt General"
        Click(f.cmdSenToExcel)
        Dim xl = Sheet("Fee Summary Register")
        Assert.That(xl(0)("A"), Does.Contain("By Voucher : Fee Receipt General"))
        Assert.That(xl.First(Function(r) r("A") = "Course").Values, Has.No.Member("FSL Tuition"), "the heads of the Fee Receipt, which the screen opened with")
    End Sub

    <Test>
    Public Sub DetailsFeeRegisterSendsEachDayUnderItsOwnDateToExcel()
        Main.DetailsFeeRegisterToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmDetailFeeRegister)()
        f.dtFrom.Value = #12/10/2026#
        f.dtTo.Value = #12/12/2026#
        f.cmbUser.Text = "All"
        f.cmbCourseCode.Text = Course
        Click(f.cmdSenToExcel)
        Dim xl = Sheet("Fee Details Register")
        Dim days = xl.Where(Function(r) r("A").EndsWith("-2026") OrElse r("B") = "Total of a day:->").Select(Function(r) r("A") & "|" & r("B") & "|" & Under(xl, "(Book No.)Sr.No.", r, "TOTAL")(0))
        Assert.That(days, [Is].EqualTo({"10-Dec-2026||", "|Total of a day:->|" & FormatNum(5000, 2), "12-Dec-2026||", "|Total of a day:->|" & FormatNum(1000, 2)}))
    End Sub

    <Test>
    Public Sub FeeAdjustmentSavedAfterADeleteStoppedForABlankInstallmentIsSaved()
        Main.FeeAdjustmentToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmFeeAdjustment)()
        f.txtRegistrationNumber.Text = "9300001"
        Raise(f.txtRegistrationNumber, "LostFocus")
        f.cmbVoucher.Text = "Fee Receipt"
        Using m As New ModalAnswerer(MsgBoxResult.Ok)
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {New KeyEventArgs(Keys.Control Or Keys.D)})
            Assert.That(m.Seen, Has.Count.EqualTo(1))
            Assert.That(m.Seen(0), Does.EndWith("Installment No Should Not Be Blank"))
        End Using
        f.txtInstNo.SelectedIndex = 0
        Using m As New ModalAnswerer(DialogResult.Yes)
            Click(f.cmdSave)
            Assert.That(m.Seen(0), Does.Contain("Save this record?"))
        End Using
        Assert.That(Value("Select Count(*) From P_FeeAdjustment Where Registration_No=9300001"), [Is].EqualTo(3), "a row for each fee head, none deleted")
    End Sub

    <Test>
    Public Sub DefaulterListSummaryWritesNoRowForAVoucherWithNothingDue()
        TestDb.Exec("Insert Into P_FH_InVoucher (SessionCode,V_Type,FH_Code,Sequence_No,GroupTitle,GroupSeqNo) Values (26,102,'FSLS',1,'FSL',0),(26,112,'FSLT',1,'FSL',0)")
        TestDb.Exec("Insert Into P_AmountInFH (SessionCode,V_Type,FH_Code,CourseCode,Part_Seq_No,Installment_No,Amt_Charges,Gender,Category,EnrollType) Values (26,112,'FSLT',@p0,1,1,700,'Male',@p1,'Regular')", Course, Category)
        Main.DefaulterListToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmDefaulterList)()
        f.cmbCourseCode.Text = Course
        f.txtTillInstNo.Text = "1"
        Click(f.cmdSend)
        Dim vouchers = Sheet("Defaulter List").Select(Function(r) r("F") & "|" & r("G")).Where(Function(v) v <> "|").ToList()
        Assert.That(vouchers.Where(Function(v) v.StartsWith("Receipt Voucher|")), [Is].EqualTo({"Receipt Voucher|" & FormatNum(700, 2), "Receipt Voucher|" & FormatNum(700, 2), "Receipt Voucher|" & FormatNum(700, 2)}), "700 due from each student")
        Assert.That(vouchers.Where(Function(v) v.StartsWith("Fee Receipt General|")), [Is].Empty, "no row for the voucher with nothing due")
    End Sub

    <Test>
    Public Sub CancelInTheChallansPrintDialogPrintsNothing()
        TestDb.Exec("Insert Into P_BankChalan (ChalanNo,Chalan_Date,V_Type,VoucherName,FinYearCode,SessionCode,SessionName,Registration_No,CourseCode,CourseName,Part_Seq_No,PartName,StudentName,FatherName,DOB,Installment_no,Installment_noTo,ChalanAmount,AmountInWord,PayStatus,Remark,UserCode) " &
                    "Values (@p0,'2026-12-12',101,'Fee Receipt',2026,26,'2026-2027',9300003,@p1,'FSL course',1,'FSL P1','FSL Student 3','FSL Father','2005-01-01',1,1,2500,'Two Thousand Five Hundred','N','-','ADMIN')", Challan, Course)
        Main.FeeReceiptFnToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmFeeReceipt)()
        f.txtChallanNo.Text = Challan.ToString()
        Dim printed As Integer = 0
        AddHandler f.PD.BeginPrint, Sub(s, e) printed += 1
        Using m As New ModalAnswerer(New Action(Of Form)(Sub(d) Click(DirectCast(d, frmPrintDialog).cmdCancel)))
            Click(f.cmdPrintChallan)
            Assert.That(m.Seen, Has.Count.EqualTo(1), "the print dialog")
        End Using
        Assert.That(printed, [Is].EqualTo(0), "no print job")
    End Sub

    <Test>
    Public Sub FeeDistributionSettingRefusesAFormulaWithAnUnknownName()
        Main.MNFeeDistributionSetting.PerformClick()
        Dim f = Opened(Of frmFeeDistributionSetting)()
        f.cmbVoucherType.Text = "Fee Receipt"
        f.cmbTHID.Text = "T1"
        f.txtTHTitle.Text = "FSL formula"
        f.txtExpression.Text = "XYZ+1"
        Using m As New ModalAnswerer(MsgBoxResult.Ok, MsgBoxResult.Ok)
            Click(f.cmdAdd)
            Assert.That(m.Seen, Has.Count.EqualTo(2))
            Assert.That(m.Seen(0), Does.EndWith("XYZ Not a valid literal."))
            Assert.That(m.Seen(1), Does.EndWith("Wrong Expression/Formula."))
        End Using
        Assert.That({f.Grid.Rows, f.Grid.TextMatrix(1, 12)}, [Is].EqualTo({2, ""}), "the formula is not added")
    End Sub

    ''' <summary>Identification Cards with the test course's students listed.</summary>
    Private Function ShownCardList(ByVal rows As Integer) As frmCardPrinting
        Main.IdentificationCardsToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmCardPrinting)()
        f.cmbCourseCode.Text = Course
        Click(f.cmdShowList)
        Assert.That(f.Grid.RowCount, [Is].EqualTo(rows))
        Return f
    End Function

    <Test>
    Public Sub IdentityCardWithTheRegistrationNumberPreviews()
        TestDb.Exec("Insert Into P_VeiwLayoutSetting (ViewName,FieldName,LeftPosition,TopPositon,FontName,FontSize,IsBold,IsItalic,IsUnderline,FontColourR,FontColourG,FontColourB,Width,Height,Alignment) " &
                    "Values ('Identity Card','Registration No.',10,60,'Arial',10,'N','N','N',0,0,0,180,20,'Left')")
        Dim f = ShownCardList(3)
        Dim pages As Integer = 0
        AddHandler f.PD.BeginPrint, Sub(s, e) pages = 0
        AddHandler f.PD.PrintPage, Sub(s, e) pages += 1
        Using m As New ModalAnswerer(DialogResult.Cancel)
            Click(f.cmdIdentityCard)
            Assert.That(m.Seen, Has.Count.EqualTo(1), "the preview, and no message")
        End Using
        Assert.That(pages, [Is].EqualTo(1), "the three cards drawn on a page")
    End Sub

    ' The fee receipt finds the due installment on each registration number entered; entry after
    ' entry, this must not use up the database connections.
    <Test>
    Public Sub DueInstallmentIsFoundForEveryEntryOfADay()
        For i As Integer = 1 To 120
            Assert.That(DatabaseLibrary.FindDueInstallmentOfStudent(9300001, 1, 101, 26), [Is].EqualTo(1), "entry " & i)
        Next
    End Sub

    <Test>
    Public Sub CardsThatFillTheLastPageTakeNoBlankPage()
        For i As Integer = 4 To 10
            TestDb.Exec("Insert Into P_Student (Registration_No,StudentName,FatherName,Gender,CourseCode,SessionCode,Status,EnrollmentType,Category,DOB) " &
                        "Values (@p0,@p1,'FSL Father','Male',@p2,26,'Continue','Regular',@p3,'2005-01-01')", 9300000L + i, "FSL Student " & i, Course, Category)
            TestDb.Exec("Insert Into P_StudentInPart (Registration_No,Part_Seq_No,SessionCode,PartSection) Values (@p0,1,26,'A')", 9300000L + i)
        Next
        Dim f = ShownCardList(10)
        Dim pages As Integer = 0
        AddHandler f.PD.BeginPrint, Sub(s, e) pages = 0
        AddHandler f.PD.PrintPage, Sub(s, e) pages += 1
        Using m As New ModalAnswerer(DialogResult.Cancel)
            Click(f.cmdBusCard)
        End Using
        Assert.That(pages, [Is].EqualTo(1), "ten bus cards, ten to a page")
        f.Grid.Item(0, 9).Value = False
        Using m As New ModalAnswerer(DialogResult.Cancel)
            Click(f.cmdIdentityCard)
        End Using
        Assert.That(pages, [Is].EqualTo(1), "nine identity cards, nine to a page")
    End Sub

    <Test>
    Public Sub ABookNumberClearedOrAbove255OnANewReceiptLeavesTheSerial()
        Main.FeeReceiptFnToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmFeeReceipt)()
        Main.FeeReceiptGeneralToolStripMenuItem.PerformClick()
        Dim g = Opened(Of frmFeeReceipt_Gen)()
        For Each boxes In {({f.txtBookNo, f.txtVSrNo}), ({g.txtBookNo, g.txtVSrNo})}
            Dim serial As String = boxes(1).Text
            For Each bookNo In {"", "300"}
                boxes(0).Text = bookNo
                Raise(boxes(0), "LostFocus")
                Assert.That(boxes(1).Text, [Is].EqualTo(serial), boxes(0).FindForm().Name & ": book """ & bookNo & """ has no serial of its own, and no crash")
            Next
        Next
    End Sub

    ''' <summary>The pages drawn (20 at most) when print opens the print dialog and Preview is picked there.</summary>
    Private Shared Function PreviewPages(ByVal pd As System.Drawing.Printing.PrintDocument, ByVal print As Button) As Integer
        Dim pages As Integer = 0
        AddHandler pd.BeginPrint, Sub(s, e) pages = 0
        AddHandler pd.PrintPage, Sub(s, e)
                                     pages += 1
                                     If pages >= 20 Then e.HasMorePages = False
                                 End Sub
        Using m As New ModalAnswerer(New Action(Of Form)(Sub(d) Click(DirectCast(d, frmPrintDialog).cmdPreview)), DialogResult.Cancel)
            Click(print)
            Assert.That(m.Seen, Has.Count.EqualTo(2), "the print dialog and the preview")
        End Using
        Return pages
    End Function

    ''' <summary>The course's fee heads and installments, and these receipts, also as Fee Receipt (General) ones (V_Type 102).</summary>
    Private Shared Sub AlsoGeneral(ParamArray vNos() As Long)
        TestDb.Exec("Insert Into P_FH_InVoucher (SessionCode,V_Type,FH_Code,Sequence_No,GroupTitle,GroupSeqNo) Select SessionCode,102,FH_Code,Sequence_No,GroupTitle,GroupSeqNo From P_FH_InVoucher Where V_Type=101 And FH_Code Like 'FSL%'")
        TestDb.Exec("Insert Into P_Installment (SessionCode,V_Type,CourseCode,Part_Seq_No,Installment_No,InstallmentDate,Inst_Description) Select SessionCode,102,CourseCode,Part_Seq_No,Installment_No,InstallmentDate,Inst_Description From P_Installment Where V_Type=101 And CourseCode=@p0", Course)
        For Each vNo In vNos
            TestDb.Exec("Insert Into P_FeeVoucher (FinYearCode,BookNo,VSrNo,V_No,V_Type,V_Date,SessionCode,CourseCode,Part_Seq_No,Registration_No,Installment_No,Installment_NoTo,UserCode,CreateTimeStamp,Flag,Narration) " &
                        "Select FinYearCode,BookNo,VSrNo,V_No,102,V_Date,SessionCode,CourseCode,Part_Seq_No,Registration_No,Installment_No,Installment_NoTo,UserCode,CreateTimeStamp,Flag,Narration From P_FeeVoucher Where V_Type=101 And V_No=@p0", vNo)
            TestDb.Exec("Insert Into P_FeeVoucherDetails (V_No,V_Type,Seq_No,FH_Code,Amt_Deposited) Select V_No,102,Seq_No,FH_Code,Amt_Deposited From P_FeeVoucherDetails Where V_Type=101 And V_No=@p0", vNo)
        Next
    End Sub

    <Test>
    Public Sub AReceiptOfFortyFeeHeadsPrintsOnAFewPages()
        TestDb.Exec("Update P_StudentInPart Set IsExStudent='N' Where Registration_No Between 9300001 And 9300003")
        Dim heads As New List(Of Object)
        For i As Integer = 1 To 40
            TestDb.Exec("Insert Into P_FeeHeads (FH_Code,FH_Desc,FH_Type,Active) Values (@p0,@p1,'F','Y')", "FSL" & i, "FSL head " & i)
            TestDb.Exec("Insert Into P_FH_InVoucher (SessionCode,V_Type,FH_Code,Sequence_No,GroupTitle,GroupSeqNo) Values (26,101,@p0,@p1,'FSL',0)", "FSL" & i, CShort(3 + i))
            heads.AddRange({"FSL" & i, 100})
        Next
        Voucher(9300060, #12/12/2026#, 9300001, "O", heads.ToArray())
        AlsoGeneral(9300060)

        Main.FeeReceiptFnToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmFeeReceipt)()
        f.txtBookNo.Text = "1"
        f.txtVSrNo.Text = "60"
        Raise(f.txtVSrNo, "LostFocus")
        Assert.That(f.Grid.Rows, [Is].EqualTo(41))
        Assert.That(PreviewPages(f.PD, f.cmdPrint), [Is].InRange(2, 4), "Fee Receipt: the rows go on over a few pages, and the print ends")

        Main.FeeReceiptGeneralToolStripMenuItem.PerformClick()
        Dim g = Opened(Of frmFeeReceipt_Gen)()
        g.txtBookNo.Text = "1"
        g.txtVSrNo.Text = "60"
        Raise(g.txtVSrNo, "LostFocus")
        Assert.That(g.Grid.Rows, [Is].EqualTo(41))
        Assert.That(PreviewPages(g.PD, g.cmdPrint), [Is].InRange(2, 4), "Fee Receipt (General): the rows go on over a few pages, and the print ends")
    End Sub

    ''' <summary>Enter in the amount box on the second-to-last row of the receipt's grid.</summary>
    Private Shared Sub EnterOnTheSecondToLastRow(ByVal grid As AxMSFlexGridLib.AxMSFlexGrid, ByVal box As TextBox)
        grid.Col = 11
        grid.Row = grid.Rows - 2
        Using m As New ModalAnswerer(MsgBoxResult.No, MsgBoxResult.No)
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {New KeyEventArgs(Keys.Enter)})
            Assert.That(m.Seen, [Is].Empty, box.FindForm().Name & ": no save begun")
        End Using
        Assert.That(grid.Row, [Is].EqualTo(grid.Rows - 1), box.FindForm().Name & ": on the last row, to be edited")
    End Sub

    <Test>
    Public Sub EnterOnTheSecondToLastFeeRowMovesDownAndDoesNotSave()
        TestDb.Exec("Update P_StudentInPart Set IsExStudent='N' Where Registration_No Between 9300001 And 9300003")
        AlsoGeneral(9300012)
        Main.FeeReceiptFnToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmFeeReceipt)()
        f.txtBookNo.Text = "1"
        f.txtVSrNo.Text = "12"
        Raise(f.txtVSrNo, "LostFocus")
        Assert.That(f.Grid.Rows, [Is].EqualTo(4))
        EnterOnTheSecondToLastRow(f.Grid, f.TxtTemp)

        Main.FeeReceiptGeneralToolStripMenuItem.PerformClick()
        Dim g = Opened(Of frmFeeReceipt_Gen)()
        g.txtBookNo.Text = "1"
        g.txtVSrNo.Text = "12"
        Raise(g.txtVSrNo, "LostFocus")
        Assert.That(g.Grid.Rows, [Is].EqualTo(4))
        EnterOnTheSecondToLastRow(g.Grid, g.TxtTemp)
    End Sub
End Class
