Imports BriraTo
Imports Npgsql

''' <summary>Fee and admission screens: the fee structure's totals, the scholar register's dates and
''' pages, the charges on subject, the transport allowance and the changes in transportation charge,
''' the form submission, the entrance test marks and the admission merit list.</summary>
<TestFixture>
Public Class FeeAndAdmissionScreensTests
    ''' <summary>A user whose rights on a screen are given by a P_ServiceAuthentication row.</summary>
    Private Const User As String = "FXUSR"

    Private Shared Sub Exec(ByVal sql As String, ParamArray values() As Object)
        Using cn As NpgsqlConnection = Db(), cmd As New NpgsqlCommand(sql, cn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, values(i))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function Rows(ByVal sql As String, ParamArray values() As Object) As List(Of String)
        Dim found As New List(Of String)
        Using cn As NpgsqlConnection = Db(), cmd As New NpgsqlCommand(sql, cn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, values(i))
            Next
            Using rd = cmd.ExecuteReader()
                While rd.Read()
                    Dim cells As New List(Of String)
                    For c As Integer = 0 To rd.FieldCount - 1
                        cells.Add(Convert.ToString(rd.GetValue(c), Globalization.CultureInfo.InvariantCulture))
                    Next
                    found.Add(String.Join("|", cells))
                End While
            End Using
        End Using
        Return found
    End Function

    Private Shared Function Db() As NpgsqlConnection
        Return TestDb.Connection()
    End Function

    Private Shared Function OpenedForm(Of T As Form)() As T
        Application.DoEvents()
        Dim found As T = Nothing
        For Each f As Form In Application.OpenForms
            If TypeOf f Is T Then found = DirectCast(f, T)
        Next
        Return found
    End Function

    <SetUp>
    Public Sub MakeRows()
        G__CURRENT_UID = "ADMIN"
        G__CUR_SESSIONCODE = 26
        G__CUR_SESSIONDESC = "2026-2027"
        CleanUp()
        Exec("Insert Into P_Category (CategoryName,SeqNo,Active) Values ('FXCat',91,'Y')")
        Exec("Insert Into P_FeeHeads (FH_Code,FH_Desc,FH_Type,Active) Values ('FXT','FX tuition','F','Y'),('FXL','FX library','F','Y')")
        Exec("Insert Into P_FH_InVoucher (SessionCode,V_Type,FH_Code,Sequence_No,GroupTitle,GroupSeqNo) Values (26,101,'FXT',251,'G',1),(26,101,'FXL',252,'G',1)")
        For Each course In {"FXFS", "FXCS", "FXTA"}
            Exec("Insert Into P_Course (CourseCode,Course_Desc,Active) Values (@p0,@p1,'Y')", course, course & " course")
            Exec("Insert Into P_Course_Part (CourseCode,Part,Part_Seq_No) Values (@p0,'FXP1',1)", course)
            Exec("Insert Into P_Installment (SessionCode,V_Type,CourseCode,Part_Seq_No,Installment_No,InstallmentDate,Inst_Description) Values " &
                 "(26,101,@p0,1,1,'2026-07-01','FX first'),(26,101,@p0,1,2,'2026-12-01','FX second')", course)
        Next
    End Sub

    <TearDown>
    Public Sub CleanUp()
        Dim open As New List(Of Form)
        For Each f As Form In Application.OpenForms
            If TypeOf f Is frmFeeStructure OrElse TypeOf f Is frmChargesOnSubject OrElse TypeOf f Is frmTransportAllowance OrElse TypeOf f Is frmScholarRegister OrElse TypeOf f Is frmFormSubmission OrElse TypeOf f Is frmInteranceTestMarks OrElse
               TypeOf f Is frmAdmissionList OrElse TypeOf f Is frmChangesInTransportationCharge Then open.Add(f)
        Next
        For Each f In open
            f.Close()
        Next
        Application.DoEvents()
        ' On Mono, closing a screen that made itself an MDI child in its Load hides the main window;
        ' it is shown again as the start leaves it, for the tests that follow.
        If Not Global.BriraTo.My.MyProject.Forms.MDIParent1.Visible Then DatabaseSetUp.ShowMainWindow()
        G__CURRENT_UID = "ADMIN"
        Exec("Delete From P_ServiceAuthentication Where U_ID=@p0", User)
        For Each table In {"P_Course_Part", "P_Installment", "P_AmountInFH", "P_AmountOnSubject", "P_Course_Subject", "P_Course"}
            Exec("Delete From " & table & " Where CourseCode Like 'FX%'")
        Next
        Exec("Delete From P_FH_InVoucher Where FH_Code Like 'FX%'")
        Exec("Delete From P_FeeHeads Where FH_Code Like 'FX%'")
        Exec("Delete From P_Category Where CategoryName='FXCat'")
        For Each table In {"P_Student", "P_StudentInPart", "P_TransportAllowance", "P_AdditionalCharges"}
            Exec("Delete From " & table & " Where Registration_No Between 990001 And 990003")
        Next
        Exec("Delete From P_TransportPoints Where TransportPoint='FX Stop'")
        Exec("Delete From P_FormSale Where FormTypeCode='FXF'")
        Exec("Delete From P_FormType Where FormTypeCode='FXF'")
        Exec("Delete From P_TestCounselingSetting Where CourseCode Like 'FX%'")
    End Sub

    <Test>
    Public Sub FeeStructureTotalsEachInstallmentAndThePartPerGender()
        For Each a In {New Object() {1, "FXT", "Male", 1000.0}, New Object() {1, "FXL", "Male", 50.0}, New Object() {1, "FXT", "Female", 900.0},
                       New Object() {1, "FXL", "Female", 40.0}, New Object() {2, "FXT", "Male", 1100.0}, New Object() {2, "FXT", "Female", 950.0}}
            Exec("Insert Into P_AmountInFH (SessionCode,V_Type,FH_Code,CourseCode,Part_Seq_No,Installment_No,Amt_Charges,Gender,Category,EnrollType) " &
                 "Values (26,101,@p1,'FXFS',1,@p0,@p3,@p2,'FXCat','Regular')", CShort(a(0)), a(1), a(2), a(3))
        Next
        Dim folder = ExcelFolder()
        Dim before = If(IO.Directory.Exists(folder), IO.Directory.GetFiles(folder).Length, 0)

        Dim f As New frmFeeStructure
        f.Show()
        f.chkAll1.Checked = False
        f.cmbCourseCode.Text = "FXFS"
        Click(f.cmdSend)

        Assert.That(IO.Directory.GetFiles(folder).Length, [Is].GreaterThan(before), "the export is written")
        Dim file As String = Nothing
        For Each p In IO.Directory.GetFiles(folder, "*Fee Structure*")
            If file Is Nothing OrElse IO.File.GetLastWriteTime(p) >= IO.File.GetLastWriteTime(file) Then file = p
        Next
        Dim xl As New Microsoft.Office.Interop.Excel.Application
        xl.Workbooks.Open(file)
        Dim cell = Function(c As String, r As Integer) Convert.ToString(xl.Cells.Range(c & r).Value)
        Dim male As String = Nothing, female As String = Nothing
        For c As Integer = Asc("G") To Asc("Z")
            If cell(Chr(c), 4) = "FXCat(M)" Then male = Chr(c) : female = Chr(c + 1)
        Next
        Assert.That(male, [Is].Not.Null, "the category's columns")
        Dim totals As New List(Of String)
        For r As Integer = 5 To 40
            If cell("F", r).EndsWith("Total:-") OrElse cell("F", r) = "Total Fee:-" Then totals.Add(cell("F", r) & " " & cell(male, r) & " / " & cell(female, r))
        Next
        Assert.That(totals, [Is].EqualTo({
            "Receipt Total:- " & FormatNum(1050, 2) & " / " & FormatNum(940, 2),
            "Installment Total:- " & FormatNum(1050, 2) & " / " & FormatNum(940, 2),
            "Receipt Total:- " & FormatNum(1100, 2) & " / " & FormatNum(950, 2),
            "Installment Total:- " & FormatNum(1100, 2) & " / " & FormatNum(950, 2),
            "Total Fee:- " & FormatNum(2150, 2) & " / " & FormatNum(1890, 2)}))
    End Sub

    <Test>
    Public Sub ScholarRegisterWritesTheDateOfBirthInWords()
        Dim f As New frmScholarRegister
        Dim inWords = GetType(frmScholarRegister).GetMethod("getStrDate", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Assert.That(inWords.Invoke(f, {#3/7/2005#}), [Is].EqualTo("Seven Mar Two Thousand Five"))
        Assert.That(inWords.Invoke(f, {#12/28/1999#}), [Is].EqualTo("Twenty Eight Dec One Thousand Nine Hundred Ninety Nine"))
        f.Dispose()
    End Sub

    <Test>
    Public Sub ScholarRegisterOfThreeStudentsPrintsOnePage()
        For r As Long = 990001 To 990003
            Exec("Insert Into P_Student (Registration_No,StudentName,FatherName,MotherName,DOB,DOA,Gender,Address,Location,City,State,PIN,Contact_No1,Contact_No2,Email," &
                 "CourseCode,Status,EnrollmentType,Citizenship,Religion,Category,StudCast) Values (@p0,'FX Student','FX Father','FX Mother','2005-03-04','2026-07-01','Male'," &
                 "'1 Main Road','Ward 2','Jaipur','Rajasthan','302001','98','','','FXCS','Continue','Regular','Indian','Hindu','FXCat','')", r)
            Exec("Insert Into P_StudentInPart (Registration_No,Part_Seq_No,SessionCode,PartSection,DOU,IsExStudent) Values (@p0,1,26,'A','2026-07-01','N')", r)
        Next
        Global.BriraTo.My.MyProject.Forms.MDIParent1.MnScholarRegister.PerformClick()
        Dim f = OpenedForm(Of frmScholarRegister)()
        f.cmbCourseCode.Text = "FXCS"
        Click(f.cmdShowList)
        Assert.That(f.Grid.RowCount, [Is].EqualTo(3))
        Dim pages As Integer = 0
        AddHandler f.PD.PrintPage, Sub(s, e) pages += 1
        Using m As New ModalAnswerer(DialogResult.Cancel)
            Click(f.cmdIdentityCard)
        End Using
        Assert.That(pages, [Is].EqualTo(1), "three students fill one page, and no blank page follows")
    End Sub

    <Test>
    Public Sub ChargesOnSubjectAddsACharge_AndBrowsingShowsIt()
        Exec("Insert Into P_Course_Subject (CourseCode,Part_Seq_No,SemesterNo,SubjectCode,SeqNo,SubjectName,IsActive) Values " &
             "('FXCS',1,0,'FXS1',1,'FX physics','Y'),('FXCS',1,0,'FXS2',2,'FX chemistry','Y')")
        Dim choose = Sub(f As frmChargesOnSubject)
                         f.cmbVoucher.Text = "Fee Receipt"
                         f.cmbCourseCode.Text = "FXCS"
                         f.cmbPart.Text = "FXP1"
                         f.txtInstNo.Text = "1"
                         f.cmbGender.Text = "Female"
                         f.cmbCategory.Text = "FXCat"
                         f.cmbFHCode.Text = "FXL"
                     End Sub

        ModuleLinkLibrary.ShowChargeOnSubjectForm(Operation.ADD)
        Dim add = OpenedForm(Of frmChargesOnSubject)()
        choose(add)
        Dim g = add.Grid
        Assert.That({add.txtOperation.Text, g.TextMatrix(1, 5), g.TextMatrix(2, 5)}, [Is].EqualTo({"NEW", "FX physics", "FX chemistry"}))
        g.Row = 1 : g.Col = 6
        add.TxtTemp.Text = "300"
        Dim keyDown = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        keyDown.Invoke(add.TxtTemp, {New KeyEventArgs(Keys.Down)})
        Using m As New ModalAnswerer(DialogResult.Yes)
            keyDown.Invoke(add.TxtTemp, {New KeyEventArgs(Keys.Enter)})
            Assert.That(m.Seen, Has.Count.EqualTo(1), "the save is confirmed")
        End Using
        Assert.That(Rows("Select SubjectCode,Amt_Charges,Gender,Category,EnrollType,Installment_No,V_Type From P_AmountOnSubject Where CourseCode='FXCS'"),
                    [Is].EqualTo({"FXS1|300|Female|FXCat|Regular|1|101"}), "a blank amount is not stored")
        add.Close()
        Application.DoEvents()
        If Not Global.BriraTo.My.MyProject.Forms.MDIParent1.Visible Then DatabaseSetUp.ShowMainWindow()

        ModuleLinkLibrary.ShowChargeOnSubjectForm(Operation.BROWSE)
        Dim browse = OpenedForm(Of frmChargesOnSubject)()
        Assert.That(browse.txtOperation.Text, [Is].EqualTo("DISPLAY"))
        choose(browse)
        Assert.That({browse.txtOperation.Text, browse.Grid.TextMatrix(1, 6), browse.Grid.TextMatrix(2, 6)}, [Is].EqualTo({"ALTER", "300", ""}))
    End Sub

    <Test>
    Public Sub TransportAllowanceSavesTheStopAndItsChargeForEveryInstallment()
        Exec("Insert Into P_Student (Registration_No,StudentName,FatherName,CourseCode,SessionCode) Values (990001,'FX Student','FX Father','FXTA',26)")
        Exec("Insert Into P_StudentInPart (Registration_No,Part_Seq_No,SessionCode) Values (990001,1,26)")
        Exec("Insert Into P_TransportPoints (TransportPoint,Charges,Activated) Values ('FX Stop',450,1)")
        G__TRANSPORT_V_TYPE = 101
        G__TRANSPORT_FEE_HEAD = "FXBUS"

        ModuleLinkLibrary.ShowTransportAllowance(ADDNEW, 990001)
        Dim f = OpenedForm(Of frmTransportAllowance)()
        Assert.That({f.txtStudentName.Text, f.cmbInstallment.Text}, [Is].EqualTo({"FX Student", "All"}))
        f.cmbTransportPoint.Text = "FX Stop"
        Assert.That(f.txtAmount.Text, [Is].EqualTo("450"))
        f.txtTransportNo.Text = "FX-7"
        Using m As New ModalAnswerer(DialogResult.Yes)
            Click(f.cmdSave)
            Assert.That(m.Seen, Has.Count.EqualTo(1), "the save is confirmed")
        End Using

        Assert.That(Rows("Select Transport_ID,TransportPoint From P_TransportAllowance Where Registration_No=990001 And SessionCode=26"), [Is].EqualTo({"FX-7|FX Stop"}))
        Assert.That(Rows("Select Installment_No,FH_Code,Amount,Comments From P_AdditionalCharges Where Registration_No=990001 And V_Type=101 And Part_Seq_No=1 Order By Installment_No"),
                    [Is].EqualTo({"1|FXBUS|450|Transport Charges", "2|FXBUS|450|Transport Charges"}))
        Dim again = OpenedForm(Of frmTransportAllowance)()
        Assert.That(again, [Is].Not.SameAs(f), "a fresh form opens for the next student")
    End Sub

    <Test>
    Public Sub TransportAllowanceSavedAfterARefusedDeleteIsKept()
        Exec("Insert Into P_Student (Registration_No,StudentName,FatherName,CourseCode,SessionCode) Values (990001,'FX Student','FX Father','FXTA',26)")
        Exec("Insert Into P_StudentInPart (Registration_No,Part_Seq_No,SessionCode) Values (990001,1,26)")
        Exec("Insert Into P_TransportPoints (TransportPoint,Charges,Activated) Values ('FX Stop',450,1)")
        Exec("Insert Into P_TransportAllowance (Registration_No,SessionCode,Transport_ID,TransportPoint) Values (990001,26,'FX-7','FX Stop')")
        G__TRANSPORT_V_TYPE = 101
        G__TRANSPORT_FEE_HEAD = "FXBUS"
        ModuleLinkLibrary.ShowTransportAllowance(ADDNEW, 990001)
        Dim f = OpenedForm(Of frmTransportAllowance)()
        f.ActiveControl = f.txtAmount
        f.txtAmount.Text = ""

        Dim keyDown = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Using m As New ModalAnswerer(DialogResult.OK)
            keyDown.Invoke(f, {New KeyEventArgs(Keys.Control Or Keys.D)})
            Assert.That(m.Seen(0), Does.Contain("Amount Should Not Be Empty."))
        End Using
        f.txtAmount.Text = "500"
        Using m As New ModalAnswerer(DialogResult.Yes)
            Click(f.cmdSave)
        End Using
        Assert.That(Rows("Select Transport_ID,TransportPoint From P_TransportAllowance Where Registration_No=990001 And SessionCode=26"), [Is].EqualTo({"FX-7|FX Stop"}))
        Assert.That(Rows("Select Amount From P_AdditionalCharges Where Registration_No=990001 Order By Installment_No"), [Is].EqualTo({"500", "500"}))
    End Sub

    <Test>
    Public Sub FormSubmissionSavedAfterADeclinedDeleteStaysSubmitted()
        Exec("Insert Into P_FormType (FormTypeCode,FormTypeDesc,FormNoPrefix,Price,InterviewApplicable,Active) Values ('FXF','FX form','FX',100,'N','Y')")
        Exec("Insert Into P_FormSale (V_No,V_Type,V_Date,SessionCode,FormTypeCode,FormNoPrefix,Form_No,CourseCode,Part_Seq_No,Amount,CandidateName,FatherName,ContactNos,UserCode," &
             "FormSubmitted,SubmitedByUserCode,SubmissionDate,InterviewApplicable,IsCounseling,CounselingDate,IsTestExam,TestExamDate,NoOfMinutes,Flag,MarksPer_H,PreSchool_H," &
             "MarksPer_I,PreSchool_I,MarksPer_G,PreSchool_G,RollNo,Gender,Category,EnrollType,AadhaarNo,MotherName,DOB) Values (990001,111,@p0,26,'FXF','FX',990001,'FXCS',1,100," &
             "'FX Candidate','FX Father','','ADMIN','Y','ADMIN',@p0,'N','N',@p0,'N',@p0,0,'O',0,'',0,'',0,'',0,'Female','FXCat','Regular','','FX Mother','2000-01-01')", G__CUR_DATE)
        ModuleLinkLibrary.ShowFormSubmission(1)
        Dim f = OpenedForm(Of frmFormSubmission)()
        f.cmbFormType.Text = "FX form"
        f.txtFormNumber.Text = "990001"
        Raise(f.txtFormNumber, "LostFocus")
        f.ActiveControl = f.txtMotherName
        Assert.That({f.txtOperation.Text, f.txtName.Text}, [Is].EqualTo({"MODIFY", "FX Candidate"}))

        Dim keyDown = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Using m As New ModalAnswerer(DialogResult.No)
            keyDown.Invoke(f, {New KeyEventArgs(Keys.Control Or Keys.D)})
            Assert.That(m.Seen(0), Does.Contain("Delete this record?"))
        End Using
        Using m As New ModalAnswerer(DialogResult.Yes)
            keyDown.Invoke(f, {New KeyEventArgs(Keys.Control Or Keys.S)})
            Assert.That(m.Seen(0), Does.Contain("Save the changes"), "the declined delete is not carried into the save")
        End Using
        Assert.That(Rows("Select FormSubmitted From P_FormSale Where FormTypeCode='FXF' And Form_No=990001"), [Is].EqualTo({"Y"}))
    End Sub

    ''' <summary>Course FXCS set for a test exam, and two submitted forms of it, 990001 and 990002,
    ''' with these test marks (-8888 is no mark) and this merit list number.</summary>
    Private Shared Sub AddTestCandidates(ByVal marks1 As Short, ByVal marks2 As Short, ByVal listNo As Long)
        Exec("Insert Into P_TestCounselingSetting (CourseCode,IsCounseling,CounselingDate,IsTestExam,TestExamDate,NoOfMinutes) Values ('FXCS','N',@p0,'Y',@p0,60)", G__CUR_DATE)
        For Each c In {New Object() {990001L, marks1}, New Object() {990002L, marks2}}
            Exec("Insert Into P_FormSale (V_Type,SessionCode,FormTypeCode,FormNoPrefix,Form_No,CourseCode,Part_Seq_No,CandidateName,FatherName,FormSubmitted,RollNo,Gender,Category,TestMarks,NameInListNo,Flag) " &
                 "Values (111,26,'FXF','FX',@p0,'FXCS',1,@p1,'FX Father','Y',@p0,'Female','FXCat',@p2,@p3,'O')", c(0), "FX Candidate " & CStr(c(0)), c(1), listNo)
        Next
    End Sub

    <Test>
    Public Sub EntranceTestMarksWithATrailingDecimalMarkAreSavedWithTheOthers()
        AddTestCandidates(-8888, -8888, 0)
        ModuleLinkLibrary.ShowInteranceTestMarksEntry(1)
        Dim f = OpenedForm(Of frmInteranceTestMarks)()
        f.cmbCourseCode.Text = "FXCS"
        Dim g = f.Grid
        Assert.That({g.TextMatrix(5, 1), g.TextMatrix(6, 1)}, [Is].EqualTo({"990001", "990002"}))
        g.TextMatrix(5, 9) = "45"
        g.TextMatrix(6, 9) = "38."

        Dim keyDown = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Using m As New ModalAnswerer(DialogResult.Yes)
            keyDown.Invoke(f, {New KeyEventArgs(Keys.Control Or Keys.S)})
            Assert.That(m.Seen, Has.Count.EqualTo(1), "the save is confirmed and no error follows")
        End Using
        Assert.That(Rows("Select Form_No,TestMarks From P_FormSale Where FormTypeCode='FXF' Order By Form_No"), [Is].EqualTo({"990001|45", "990002|38"}))
    End Sub

    <Test>
    Public Sub EntranceTestMarksDeleteRefusedToAUserWithoutTheRightKeepsTheMarksAndALaterSaveSaves()
        AddTestCandidates(45, 38, 0)
        Exec("Insert Into P_ServiceAuthentication (ServiceNo,U_ID,Allowed,AddNew,Mod,Del,Disp,Prn,PrnDupt) Values (651,@p0,'1','Y','Y','N','Y','Y','Y')", User)
        G__CURRENT_UID = User
        ModuleLinkLibrary.ShowInteranceTestMarksEntry(1)
        Dim f = OpenedForm(Of frmInteranceTestMarks)()
        f.cmbCourseCode.Text = "FXCS"
        Assert.That({f.Grid.TextMatrix(5, 9), f.Grid.TextMatrix(6, 9)}, [Is].EqualTo({"45", "38"}))

        ' Yes would also confirm a delete, if one were asked.
        Using m As New ModalAnswerer(DialogResult.Yes)
            Click(f.cmdDel)
            Assert.That(m.Seen(0), Does.Contain("You are not authorised to delete marks."))
        End Using
        Assert.That(Rows("Select Form_No,TestMarks From P_FormSale Where FormTypeCode='FXF' Order By Form_No"), [Is].EqualTo({"990001|45", "990002|38"}))

        f.Grid.TextMatrix(6, 9) = "40"
        Using m As New ModalAnswerer(DialogResult.Yes)
            Click(f.cmdSave)
            Assert.That(m.Seen(0), Does.Contain("Save the changes"))
        End Using
        Assert.That(Rows("Select Form_No,TestMarks From P_FormSale Where FormTypeCode='FXF' Order By Form_No"), [Is].EqualTo({"990001|45", "990002|40"}))
    End Sub

    <Test>
    Public Sub AdmissionMeritListDeleteRefusedToAUserWithoutTheRightKeepsTheList()
        AddTestCandidates(45, 38, 1)
        Exec("Insert Into P_ServiceAuthentication (ServiceNo,U_ID,Allowed,AddNew,Mod,Del,Disp,Prn,PrnDupt) Values (653,@p0,'1','Y','Y','N','Y','Y','Y')", User)
        G__CURRENT_UID = User
        Global.BriraTo.My.MyProject.Forms.MDIParent1.MNAdmissionMeritList.PerformClick()
        Dim f = OpenedForm(Of frmAdmissionList)()
        f.cmbCourseCode.Text = "FXCS"
        f.lstListNo.Text = "1"
        Click(f.cmdShowList)
        Assert.That({f.Grid.TextMatrix(5, 5), f.Grid.TextMatrix(6, 5)}, [Is].EqualTo({"FX990001", "FX990002"}))

        ' Yes would also confirm a delete, if one were asked.
        Using m As New ModalAnswerer(DialogResult.Yes)
            Click(f.cmdDel)
            Assert.That(m.Seen(0), Does.Contain("You are not authorised to delete merit list."))
        End Using
        Assert.That(Rows("Select Form_No,NameInListNo From P_FormSale Where FormTypeCode='FXF' Order By Form_No"), [Is].EqualTo({"990001|1", "990002|1"}))
    End Sub

    <Test>
    Public Sub TransportChargesDecreaseOfMoreThanAHundredPercentIsRefused()
        Exec("Insert Into P_TransportPoints (TransportPoint,Charges,Activated) Values ('FX Stop',450,1)")
        Dim charges = Function() Rows("Select TransportPoint,Charges From P_TransportPoints Order By TransportPoint")
        Dim before = charges()
        Assert.That(before, Has.Member("FX Stop|450"))
        Global.BriraTo.My.MyProject.Forms.MDIParent1.ChangesInTransportationChargeToolStripMenuItem.PerformClick()
        Dim f = OpenedForm(Of frmChangesInTransportationCharge)()
        f.rdbDecrease.Checked = True
        f.txtDecrease.Text = "150"

        ' Yes would also confirm the change, if one were asked.
        Using m As New ModalAnswerer(DialogResult.Yes)
            Click(f.cmdChange)
            Assert.That(m.Seen(0), Does.Contain("Amount In Percentage Should Be Between 0 to 100."))
        End Using
        Assert.That(charges(), [Is].EqualTo(before))
    End Sub
End Class
