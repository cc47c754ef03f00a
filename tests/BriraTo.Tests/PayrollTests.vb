Imports BriraTo
Imports Npgsql
Imports System.Reflection

''' <summary>Part 001's payroll screens, opened from the Payroll menu's routines, on two employees
''' (A on GPF, B not) paid in January and February 2026.</summary>
<TestFixture>
Public Class PayrollTests
    Private Const A As Long = 99001, B As Long = 99002
    ''' <summary>The Payroll menu's items and the screens they open.</summary>
    Private Shared ReadOnly Screens As New Dictionary(Of String, Type) From {
        {"DepartmentCreation", GetType(frmDepartment)}, {"mnPayBandAndHRASetting", GetType(frmPayBandSetting)}, {"mnIncrementInBasicPay", GetType(frmIncrementInBasicPay)},
        {"MnDeductionSetting", GetType(frmDeductionSetting)}, {"mnArrearBill", GetType(frmArrearBill)}, {"mnBonusBill", GetType(frmBonusBil)}, {"mnNPSPreDetailsSetting", GetType(frmNPSPreDetails)},
        {"MnNPSBallanceReport", GetType(frmNPSBallenceReport)}, {"ToolStripMenuItem2", GetType(frmPayBillMonthWiseReport)}, {"MonthWisePayDetailsToolStripMenuItem", GetType(frmPayBillMonthWiseDetailReport)}}

    ''' <summary>On Mono, closing a screen that made itself an MDI child hides the main window.</summary>
    Private Shared Sub ReShowMainWindow()
        Application.DoEvents()
        If Not BriraTo.My.MyProject.Forms.MDIParent1.Visible Then DatabaseSetUp.ShowMainWindow()
    End Sub

    Private Shared Sub Run(ByVal f As Form, ByVal method As String, ParamArray args() As Object)
        f.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, args)
    End Sub

    Private Shared Sub OnlyOurEmployees(ByVal list As frmEmployeeList)
        For Each r As DataGridViewRow In list.Grid.Rows
            r.Cells(4).Value = (CLng(r.Cells(1).Value) = A Or CLng(r.Cells(1).Value) = B)
        Next
    End Sub

    <SetUp>
    Public Sub MakeRows()
        G__CURRENT_UID = "ADMIN" : G__CURRENT_UTYPE = "A"
        CleanUp()
        Exec("Insert Into PS_Employee (Emp_ID,Emp_Name,Designation,Category,Department,BasicPay,GradePay,HRA,DOJ,IsGPFApplicable,IsNPSApplicable) Values " &
             "(@p0,'Payroll Test A','Lecturer','PTCAT','PTDEP',20000,2000,0,'2010-01-01','Y','Y'),(@p1,'Payroll Test B','Clerk','PTCAT','PTDEP',30000,3000,0,'2010-01-01','N','Y')", A, B)
        Exec("Update PS_Employee Set Address='-',City='-',State='-',Contact_No1='-',Contact_No2='-',PAN_No='-',DOB='1980-01-01',DOR='2040-01-01' Where Emp_ID In (@p0,@p1)", A, B)
        Exec("Insert Into PS_PayRule (PayRuleID) Values ('PTRULE')")
        Exec("Insert Into PS_PayRule_Employee (PayRuleID,Emp_ID) Values ('PTRULE',@p0),('PTRULE',@p1)", A, B)
        Exec("Insert Into PS_PayRule_PayHeads (PayRuleID,PayHeadID,PH_Title,PH_SeqNo,IsPrintInPayBill,PHHeadType,Expression) Values " &
             "('PTRULE','PT Name','Name',1,'Y','S__','Emp_Name'),('PTRULE','PT Basic','Basic Pay',2,'Y','NE_',''),('PTRULE','PT GPF [v1002]','GPF',3,'Y','ND_',''),('PTRULE','PT Society','Society',4,'Y','NJ_',''),('PTRULE','PT Desig','Designation',5,'Y','S__','Designation')")
        For Each m In {1, 2}
            Exec("Insert Into PS_PayBillEmpDetails (EmpID,P_Year,P_Mon) Values (@p0,2026,@p2),(@p1,2026,@p2)", A, B, m)
            Exec("Insert Into PS_PayBillDetails (PayBillID,Emp_ID,P_Year,P_Mon,PayHead,PayAmt) Values ('PTPB' || @p2,@p0,2026,@p2,'PT Basic',18000),('PTPB' || @p2,@p1,2026,@p2,'PT Basic',27000)", A, B, m)
            Exec("Insert Into PS_PayBillHeadDetails (PayBillID,PayHeadID,PH_Title,PH_SeqNo,IsPrintHeadTotal,ColumnWidth,IsPrintInPayBill,PHHeadType,Expression) Values " &
                 "('PTPB' || @p0,'PT Name','Name',1,'N',2000,'Y','S__','Emp_Name'),('PTPB' || @p0,'PT Desig','Designation',2,'N',1500,'Y','S__','Designation'),('PTPB' || @p0,'PT Basic','Basic Pay',3,'Y',1200,'Y','NE_','')", m)
        Next
    End Sub

    <TearDown>
    Public Sub CleanUp()
        Dim open As New List(Of Form)
        For Each f As Form In Application.OpenForms
            If Screens.ContainsValue(f.GetType()) Then open.Add(f)
        Next
        For Each f In open
            f.Close()
        Next
        ReShowMainWindow()
        Exec("Delete From PS_Employee Where Emp_ID In (@p0,@p1)", A, B)
        For Each t In {"PS_PayBillEmpDetails Where EmpID", "PS_PayBillDetails Where Emp_ID", "PS_PayRule_Employee Where Emp_ID", "PS_DeductionSetting Where Emp_ID",
                       "PS_ArrearBillDetails Where Emp_ID", "PS_BonusBillDetails Where Emp_ID", "PS_GPFPostedAmount Where EmpID", "PS_CashPostedAmount Where EmpID", "PS_IncomeTaxPostedAmt Where EmpID", "PS_DeductionPostedAmount Where EmpID"}
            Exec("Delete From " & t & " In (@p0,@p1)", A, B)
        Next
        Exec("Delete From PS_PayRule Where PayRuleID='PTRULE'")
        Exec("Delete From PS_PayRule_PayHeads Where PayRuleID='PTRULE'")
        Exec("Delete From PS_PayBillHeadDetails Where PayBillID Like 'PTPB%'")
        DeleteBillFormats("PTARR", "PTBON")
    End Sub

    <Test>
    Public Sub EachPayrollMenuItemOpensItsScreen()
        Dim items = BriraTo.My.MyProject.Forms.MDIParent1.MnPayroll.DropDownItems
        Assert.That(items.Count, [Is].EqualTo(Screens.Count))
        For Each item As ToolStripItem In items
            item.PerformClick()
            Application.DoEvents()
            Dim shown As Boolean = False
            For Each f As Form In Application.OpenForms
                shown = shown Or f.GetType() Is Screens(item.Name)
            Next
            Assert.That(shown, [Is].True, item.Text)
        Next
    End Sub

    <Test>
    Public Sub DeductionSetForAnEmployeeIsSavedAndReadBack()
        ModuleLinkLibrary.ShowDeductionSettingForm(1)
        Dim f = Shown(Of frmDeductionSetting)()
        f.cmbPayRuleID.SelectedItem = "PTRULE"
        Assert.That({f.Grid.Cols, f.Grid.TextMatrix(2, 6), f.Grid.TextMatrix(2, 7)}, [Is].EqualTo({8, "GPF", "Society"}), "the built-in deduction and the other deduction get a column, basic pay none")
        Run(f, "PrintDetails", "PTRULE", A)
        Assert.That({f.txtName.Text, f.txtDesignation.Text}, [Is].EqualTo({"Payroll Test A", "Lecturer"}))
        f.Grid.Row = 3 : f.Grid.Col = 6
        f.TxtTemp.Text = "500"
        f.Grid.Row = 4
        f.TxtTemp.Text = "250"
        Assert.That(f.Grid.TextMatrix(15, 6), [Is].EqualTo(FormatNum(750, 2)))
        Using m As New ModalAnswerer(DialogResult.Yes)
            Click(f.cmdSave)
        End Using

        ReShowMainWindow()
        ModuleLinkLibrary.ShowDeductionSettingForm(1)
        Dim again = Shown(Of frmDeductionSetting)()
        again.cmbPayRuleID.SelectedItem = "PTRULE"
        Run(again, "PrintDetails", "PTRULE", A)
        Assert.That({again.Grid.TextMatrix(3, 4), again.Grid.TextMatrix(3, 6), again.Grid.TextMatrix(4, 6), again.Grid.TextMatrix(15, 6), again.Grid.TextMatrix(3, 7)},
                    [Is].EqualTo({"4", "500.00", "250.00", FormatNum(750, 2), ""}), "April and May of the year's months, as saved")
        Assert.That(Value("Select Count(*) From PS_DeductionSetting Where Emp_ID=@p0", A), [Is].EqualTo(24))
    End Sub

    <Test>
    Public Sub DeductionSettingRefusesAnEmployeeOutsideThePayRule()
        Exec("Delete From PS_PayRule_Employee Where Emp_ID=@p0", B)
        ModuleLinkLibrary.ShowDeductionSettingForm(1)
        Dim f = Shown(Of frmDeductionSetting)()
        f.cmbPayRuleID.SelectedItem = "PTRULE"
        Using m As New ModalAnswerer(DialogResult.OK)
            Run(f, "PrintDetails", "PTRULE", B)
            Assert.That(m.Seen(0), Does.Contain("does not exist in selected Pay Rule"))
        End Using
        Assert.That(f.txtName.Text, [Is].Empty)
    End Sub

    <Test>
    Public Sub MonthWisePaySummaryOfTwoEmployeesOverTwoMonthsAndItsExcelExport()
        ModuleLinkLibrary.ShowPayBillMonthWiseReport()
        Dim f = Shown(Of frmPayBillMonthWiseReport)()
        f.dtFrom.Value = #1/1/2026# : f.dtTo.Value = #2/1/2026#
        Raise(f.dtTo, "LostFocus")
        Dim emps = DirectCast(f.GetType().GetField("frmObjEmpList", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), frmEmployeeList)
        OnlyOurEmployees(emps)
        Click(f.cmdSend)

        Dim g = f.Grid
        Dim basic = Col(g, 0, "PT Basic")
        Assert.That({g.TextMatrix(RowOf(g, A), basic), g.TextMatrix(RowOf(g, B), basic), g.TextMatrix(g.Rows - 1, basic)},
                    [Is].EqualTo({FormatNum(36000, 2), FormatNum(54000, 2), FormatNum(90000, 2)}), "two months of basic pay each, and their total")
        Assert.That(g.TextMatrix(RowOf(g, A), Col(g, 0, "PT Name")), [Is].EqualTo("Payroll Test A"))
        ' Sheet columns: Sr. No., Name, the employee's details (from Employee ID to PAN No.), then
        ' designation and basic pay.
        Dim xl = LastSheet("Pay Bill Month Wise Report")
        Assert.That({xl.Range("A2").Value, xl.Range("B3").Value, xl.Range("C3").Value, xl.Range("N3").Value, xl.Range("O3").Value}, [Is].EqualTo({"From Jan-2026 To Feb-2026", "Name", "Employee ID", "Designation", "Basic Pay"}))
        Dim ra As Integer = If(xl.Range("B4").Value = "Payroll Test A", 4, 5)
        Assert.That({xl.Range("C" & ra).Value, xl.Range("D" & ra).Value, xl.Range("O" & ra).Value, xl.Range("O6").Value}, [Is].EqualTo({A, "PTCAT", 36000, 90000}))
    End Sub

    <Test>
    Public Sub MonthWisePaySummaryPrintsNoToMonthBeforeTheFromMonth()
        ModuleLinkLibrary.ShowPayBillMonthWiseReport()
        Dim f = Shown(Of frmPayBillMonthWiseReport)()
        f.dtFrom.Value = #2/1/2026# : f.dtTo.Value = #1/1/2026#
        Raise(f.dtTo, "LostFocus")
        OnlyOurEmployees(DirectCast(f.GetType().GetField("frmObjEmpList", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), frmEmployeeList))
        For Each button In {f.cmdPrintPreview, f.cmdPrintReport}
            Using m As New ModalAnswerer(MsgBoxResult.Ok)
                Click(button)
                Assert.That(m.Seen, Has.Count.EqualTo(1).And.Some.EndsWith("Invalid Date Range."), button.Name)
            End Using
        Next
    End Sub

    <Test>
    Public Sub PayBandIsSetForTheBasicPayRange()
        ModuleLinkLibrary.ShowPayBandSettingForm()
        Dim band = Shown(Of frmPayBandSetting)()
        band.txtBasicPayFrom.Text = "15000" : band.txtBasicPayTo.Text = "25000"
        band.txtPayBand.Text = "2400" : band.chkHRA.Checked = False
        Using m As New ModalAnswerer(DialogResult.Yes)
            Click(band.cmdSave)
        End Using
        Assert.That({Value("Select GradePay From PS_Employee Where Emp_ID=@p0", A), Value("Select GradePay From PS_Employee Where Emp_ID=@p0", B)}, [Is].EqualTo({2400, 3000}), "only basic pay within the range gets the band")
    End Sub

    <Test>
    Public Sub IncrementInBasicPayOnBasicPayAndPayBand()
        ModuleLinkLibrary.ShowIncrementInBasicPayForm()
        Dim inc = Shown(Of frmIncrementInBasicPay)()
        For i As Integer = 0 To inc.GridC.RowCount - 1
            inc.GridC(0, i).Value = (inc.GridC(1, i).Value = "PTCAT")
        Next
        inc.txtIncPer.Text = "3" : inc.rdbRound.Checked = True
        Using m As New ModalAnswerer(DialogResult.Yes, DialogResult.OK)
            Click(inc.cmdSave)
        End Using
        ' 20000 + 3% of (20000 + 2000) = 20660; 30000 + 3% of 33000 = 30990; to the nearest ten.
        Assert.That({Value("Select BasicPay From PS_Employee Where Emp_ID=@p0", A), Value("Select BasicPay From PS_Employee Where Emp_ID=@p0", B)}, [Is].EqualTo({20660, 30990}))
    End Sub

    Private Shared Sub MakeArrearFormat()
        Exec("Insert Into PS_ArrearSettingHead (ArrearFormatID,NetAmtHeadID,DistIncomeTaxHID,DistGPFHID,DistCashHID,DistEduCess,DistTotTax,DistEPF,ArrearBillTitle) Values ('PTARR','PT Net','PT Tax','PT GPFA','PT Cash','PT Cess','PT TotTax','PT EPF','Test arrear bill')")
        Exec("Insert Into PS_ArrearBillSetting (ArrearFormatID,PayHeadID,PH_Title,PH_SeqNo,IsPrintInPayBill,IsPrintHeadTotal,IsRoundOff,IsEffectedOnAttendance,ColumnWidth,PHHeadType,Expression,Due_Drawn) Values " &
             "('PTARR','PT Name','Name',1,'Y','N','N','N',2000,'S__','','.')," &
             "('PTARR','PT Basic','Basic Due',2,'Y','Y','N','N',1200,'NE_','BasicPay','Due')," &
             "('PTARR','PT Basic','Basic Drawn',3,'Y','Y','N','N',1200,'NE_','','Drawn')," &
             "('PTARR','PT Net','Net Arrear',4,'Y','Y','N','N',1200,'NE_','BasicPay - PT Basic','.')," &
             "('PTARR','PT GPFA','GPF',5,'Y','Y','N','N',1200,'ND_','0','.')," &
             "('PTARR','PT Cash','Cash',6,'Y','Y','N','N',1200,'ND_','0','.')")
    End Sub

    Private Shared Function ShownArrearBill() As frmArrearBill
        ModuleLinkLibrary.ShowArrearPayBillForm()
        Dim f = Shown(Of frmArrearBill)()
        f.cmbArrearFormatID.SelectedIndex = -1
        f.cmbArrearFormatID.SelectedItem = "PTARR"
        f.dtBillFrom.Value = #1/1/2026# : f.dtBillTo.Value = #2/1/2026# : f.dtPostOn.Value = #3/1/2026#
        Raise(f.dtBillTo, "LostFocus")
        OnlyOurEmployees(DirectCast(GetType(frmArrearBill).GetField("frmObjEmpList", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), frmEmployeeList))
        Click(f.cmdShowBill)
        Return f
    End Function

    Private Shared Sub MakeBonusFormat()
        Exec("Insert Into PS_BonusSettingHead (BonusFormatID,NetAmtHeadID,DistIncomeTaxHID,DistGPFHID,DistCashHID,DistEduCess,DistTotTax,DistEPF,BonusBillTitle) Values ('PTBON','PT Bonus','PT Tax','PT GPFB','PT CashB','PT Cess','PT TotTax','PT EPF','Test bonus bill')")
        Exec("Insert Into PS_BonusBillSetting (BonusFormatID,PayHeadID,PH_Title,PH_SeqNo,IsPrintInPayBill,IsPrintHeadTotal,IsRoundOff,IsEffectedOnAttendance,ColumnWidth,PHHeadType,Expression) Values " &
             "('PTBON','PT Name','Name',1,'Y','N','N','N',2000,'S__','')," &
             "('PTBON','PT Bonus','Bonus',2,'Y','Y','Y','Y',1200,'NE_','PT Basic * 8.33 / 100')," &
             "('PTBON','PT GPFB','GPF',3,'Y','Y','N','N',1200,'ND_','0')," &
             "('PTBON','PT CashB','Cash',4,'Y','Y','N','N',1200,'ND_','0')")
    End Sub

    Private Shared Function ShownBonusBill() As frmBonusBil
        ModuleLinkLibrary.ShowBonusPayBillForm()
        Dim f = Shown(Of frmBonusBil)()
        f.cmbBonusFormatID.SelectedIndex = -1
        f.cmbBonusFormatID.SelectedItem = "PTBON"
        f.dtBonusMonthYear.Value = #1/1/2026#
        f.cmbCategory.SelectedItem = "PTCAT"
        Click(f.cmdShowBill)
        Return f
    End Function

    <Test>
    Public Sub ArrearBillOfTwoEmployeesOverTwoMonthsEditedSavedAndReopened()
        MakeArrearFormat()
        Dim f = ShownArrearBill()
        Assert.That(f.txtBillTitle.Text, [Is].EqualTo("Test arrear bill"), "the format's title")
        Dim g = f.Grid
        Dim ra = RowOf(g, A), rb = RowOf(g, B)
        Dim netJan = Col(g, 0, "PT Net", 3, "Jan-2026"), netTot = Col(g, 0, "PT Net", 6, "T")
        Assert.That({g.TextMatrix(ra, Col(g, 0, "PT Name")), g.TextMatrix(ra, Col(g, 0, "PT Basic", 5, "Due")), g.TextMatrix(ra, Col(g, 0, "PT Basic", 5, "Drawn")), g.TextMatrix(ra, netJan), g.TextMatrix(ra, netTot), g.TextMatrix(rb, netTot), g.TextMatrix(g.Rows - 1, netTot)},
                    [Is].EqualTo({"Payroll Test A", FormatNum(20000, 2), FormatNum(18000, 2), FormatNum(2000, 2), FormatNum(4000, 2), FormatNum(6000, 2), FormatNum(10000, 2)}))

        ' The cell editor: A's GPF of February, then its cash of January.
        Dim gpfFeb = Col(g, 0, "PT GPFA", 3, "Feb-2026"), gpfTot = Col(g, 0, "PT GPFA", 6, "T")
        g.Row = ra : g.Col = gpfFeb
        f.TxtTemp.Text = "1500"
        g.Col = Col(g, 0, "PT Cash", 3, "Jan-2026")
        f.TxtTemp.Text = "2500"
        Dim cashTot = Col(g, 0, "PT Cash", 6, "T")
        Assert.That({g.TextMatrix(ra, gpfFeb), g.TextMatrix(ra, gpfTot), g.TextMatrix(g.Rows - 1, gpfTot), g.TextMatrix(ra, cashTot), g.TextMatrix(g.Rows - 1, cashTot)},
                    [Is].EqualTo({FormatNum(1500, 2), FormatNum(1500, 2), FormatNum(1500, 2), FormatNum(2500, 2), FormatNum(2500, 2)}), "month, head and column totals follow the editor")

        Using m As New ModalAnswerer(MsgBoxResult.Ok, DialogResult.Yes)
            Click(f.cmdSave)
            Assert.That(m.Seen(0), Does.Contain("difference of Rs. 6000").And.Contain("Sr.No." & g.TextMatrix(rb, 9)), "B's net amount is not distributed")
        End Using
        Dim billID As String = Value("Select ArrearBillID From PS_ArrearBillHead Where ArrearFormatID='PTARR'")
        Assert.That(Value("Select PayAmt From PS_ArrearBillDetails Where ArrearBillID=@p0 And Emp_ID=@p1 And PayHead='PT Basic' And Due_Drawn='Due' And P_Mon=2", billID, A), [Is].EqualTo(20000))
        Assert.That(Value("Select Sum(Amount) From PS_GPFPostedAmount Where ReferenceID=@p0 And EmpID=@p1 And P_Year=2026 And P_Mon=3", billID, A), [Is].EqualTo(1500))

        ReShowMainWindow()
        ModuleLinkLibrary.ShowArrearPayBillForm()
        Dim again = Shown(Of frmArrearBill)()
        again.cmbReferenceID.SelectedIndex = -1
        again.cmbReferenceID.SelectedItem = billID
        Assert.That(again.rbOldBill.Checked, [Is].True)
        Click(again.cmdShowBill)
        g = again.Grid
        ra = RowOf(g, A)
        Assert.That({again.txtBillTitle.Text, g.TextMatrix(ra, Col(g, 0, "PT GPFA", 6, "T")), g.TextMatrix(ra, Col(g, 0, "PT Cash", 3, "Jan-2026")), g.TextMatrix(ra, Col(g, 0, "PT Net", 6, "T")), g.TextMatrix(g.Rows - 1, Col(g, 0, "PT Net", 6, "T"))},
                    [Is].EqualTo({"Test arrear bill", FormatNum(1500, 2), FormatNum(2500, 2), FormatNum(4000, 2), FormatNum(10000, 2)}), "the bill as saved, by its reference")
    End Sub

    ''' <summary>The pages that Print Preview draws: the preview button's set-up, then the document
    ''' printed through a preview controller as the preview window does (on Mono the window closes
    ''' too soon to count them in a test).</summary>
    Private Shared Function PreviewPages(ByVal f As frmArrearBill) As Integer
        Dim pages As Integer = 0
        Dim count As System.Drawing.Printing.PrintPageEventHandler = Sub(s, e) pages += 1
        AddHandler f.PD.PrintPage, count
        Run(f, "StartPrint")
        f.PD.PrintController = New System.Drawing.Printing.PreviewPrintController
        f.PD.Print()
        RemoveHandler f.PD.PrintPage, count
        Return pages
    End Function

    <Test>
    Public Sub ArrearBillPreviewCountsAsManyPagesAsItsRowsNeedAndGoesToExcel()
        MakeArrearFormat()
        Dim f = ShownArrearBill()
        Assert.That(PreviewPages(f), [Is].EqualTo(1), "two employees fit on a page")
        SetPrintSetupEnvironment("Normal_Font_Size", "300", "Arrear Bill")
        Try
            ' A line of 300 pixels: a page holds the column titles and one more row, so the two
            ' employees and the total take a page each.
            Assert.That(PreviewPages(f), [Is].EqualTo(3))
        Finally
            SetPrintSetupEnvironment("Normal_Font_Size", "", "Arrear Bill")
        End Try

        Click(f.cmdSedExcel)
        Dim xl = LastSheet("Arrear Bill")
        Assert.That({xl.Range("A1").Value, xl.Range("A2").Value, xl.Range("C2").Value, xl.Range("E2").Value}, [Is].EqualTo({"Test arrear bill", "Sr. No.", "Basic Due Jan-2026", "Basic Due Total"}))
        f.chkMonthDetails.Checked = False
        Click(f.cmdSedExcel)
        xl = LastSheet("Arrear Bill")
        Dim ra As Integer = If(xl.Range("B3").Value = "Payroll Test A", 3, 4)
        Assert.That({xl.Range("C2").Value, xl.Range("E2").Value, xl.Range("E" & ra).Value, xl.Range("E5").Value}, [Is].EqualTo({"Basic Due Total", "Net Arrear Total", 4000, 10000}), "without month details only the totals")
    End Sub

    <Test>
    Public Sub BonusBillGivesNonGPFEmployeesTheirBonusInCashAndIsSavedAndReopened()
        MakeBonusFormat()
        Exec("Insert Into PS_EmpAttendance (Emp_ID,P_Year,P_Mon,PresentDays) Values (@p0,2026,1,15.5)", B)
        Try
            Dim f = ShownBonusBill()
            Dim g = f.Grid
            Dim ra = RowOf(g, A), rb = RowOf(g, B)
            Dim bonus = Col(g, 0, "PT Bonus"), gpf = Col(g, 0, "PT GPFB"), cash = Col(g, 0, "PT CashB")
            ' 8.33% of January's basic pay, to the rupee; B was present half of January (2249.10 / 2).
            Assert.That({g.TextMatrix(ra, bonus), g.TextMatrix(rb, bonus), g.TextMatrix(rb, cash), g.TextMatrix(rb, gpf), g.TextMatrix(ra, cash)},
                        [Is].EqualTo({FormatNum(1499, 2), FormatNum(1125, 2), FormatNum(1125, 2), "", ""}))

            g.Row = ra : g.Col = gpf
            f.TxtTemp.Text = "499"
            Assert.That({g.TextMatrix(ra, cash), g.TextMatrix(g.Rows - 1, gpf), g.TextMatrix(g.Rows - 1, cash)}, [Is].EqualTo({FormatNum(1000, 2), FormatNum(499, 2), FormatNum(2125, 2)}))
            Using m As New ModalAnswerer(DialogResult.Yes)
                Click(f.cmdSave)
                Assert.That(m.Seen.Count, [Is].EqualTo(1), "the bonus is fully distributed, so only the save is asked")
            End Using
            Dim billID As String = Value("Select BonusBillID From PS_BonusBillHead Where BonusFormatID='PTBON'")
            Assert.That(Value("Select Sum(Amount) From PS_CashPostedAmount Where ReferenceID=@p0", billID), [Is].EqualTo(1499 + 1125))

            ReShowMainWindow()
            ModuleLinkLibrary.ShowBonusPayBillForm()
            Dim again = Shown(Of frmBonusBil)()
            again.cmbReferenceID.SelectedIndex = -1
            again.cmbReferenceID.SelectedItem = billID
            Click(again.cmdShowBill)
            g = again.Grid
            Assert.That({g.TextMatrix(RowOf(g, A), gpf), g.TextMatrix(RowOf(g, A), cash), g.TextMatrix(RowOf(g, B), bonus), again.txtBillTitle.Text},
                        [Is].EqualTo({FormatNum(499, 2), FormatNum(1000, 2), FormatNum(1125, 2), "Test bonus bill"}))
        Finally
            Exec("Delete From PS_EmpAttendance Where Emp_ID=@p0", B)
        End Try
    End Sub

    <Test>
    Public Sub ArrearBillPostedBeforeTheLockDateIsRefusedToANonAdministrator()
        MakeArrearFormat()
        Dim f = ShownArrearBill()
        Dim lockDate As Date = G__ADMIN_LOCK_DATE
        Try
            ' November 2025 is before a lock at the end of February 2026, though its month number is later.
            G__CURRENT_UTYPE = "U" : G__ADMIN_LOCK_DATE = #2/28/2026#
            f.dtPostOn.Value = #11/1/2025#
            ' Two distribution warnings (A's and B's net amounts), the save, then the lock.
            Using m As New ModalAnswerer(MsgBoxResult.Ok, MsgBoxResult.Ok, DialogResult.Yes, MsgBoxResult.Ok)
                Click(f.cmdSave)
                Assert.That(m.Seen.Count, [Is].EqualTo(4))
                Assert.That(m.Seen(3), Does.Contain("Before The Admin Lock Date"))
            End Using
        Finally
            G__ADMIN_LOCK_DATE = lockDate
        End Try
        Assert.That(Value("Select Count(*) From PS_ArrearBillHead Where ArrearFormatID='PTARR'"), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub CancelAtTheArrearDistributionWarningSavesNoBill()
        MakeArrearFormat()
        Dim f = ShownArrearBill()
        ' A's and B's net amounts are not distributed; Cancel at the first warning, Yes if a save is asked.
        Using m As New ModalAnswerer(MsgBoxResult.Cancel, DialogResult.Yes)
            Click(f.cmdSave)
            Assert.That(m.Seen.Count, [Is].EqualTo(1), "only the warning")
        End Using
        Assert.That(Value("Select Count(*) From PS_ArrearBillHead Where ArrearFormatID='PTARR'"), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub CancelAtTheBonusDistributionWarningSavesNoBill()
        MakeBonusFormat()
        Dim f = ShownBonusBill()
        ' A is on GPF, so A's bonus is not distributed until its GPF is entered.
        Using m As New ModalAnswerer(MsgBoxResult.Cancel, DialogResult.Yes)
            Click(f.cmdSave)
            Assert.That(m.Seen.Count, [Is].EqualTo(1), "only the warning")
            Assert.That(m.Seen(0), Does.Contain("difference of Rs. 1499"))
        End Using
        Assert.That(Value("Select Count(*) From PS_BonusBillHead Where BonusFormatID='PTBON'"), [Is].EqualTo(0))
    End Sub
End Class
