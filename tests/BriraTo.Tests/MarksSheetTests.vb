Imports System.Reflection
Imports LorviRex
Imports OBREVEXMarksSheetPrint

''' <summary>Marks sheet printing (OBREVEXMarksSheetPrint) through LorviRex's
''' OBREVEXEnvironment and PermissionOfUser. Each OBREVEXEnvironment reads the licence file and,
''' as there is none, says so in a message box that the tests answer.</summary>
<TestFixture>
Public Class MarksSheetTests
    Private Const Course As String = "MSTC"
    Private Const User As String = "MSTUSER"
    Private Const Failing As Long = 9200001
    Private Const Passing As Long = 9200002

    Private Shared Function Member(ByVal f As Form, ByVal name As String) As Object
        Return f.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    ''' <summary>The form as the menu item opens it, showing the students of the test's course.</summary>
    Private Shared Function ShownForm() As frmMarksSheetPrinting
        Using m As New ModalAnswerer(MsgBoxResult.Ok, MsgBoxResult.Ok)
            Global.BriraTo.My.MyProject.Forms.MDIParent1.MNMarksSheetPrinting.PerformClick()
            Application.DoEvents()
            Assert.That(m.Seen.Count, [Is].EqualTo(2), "the licence message of the form's environment and of its PermissionOfUser")
        End Using
        Dim f = Application.OpenForms.OfType(Of frmMarksSheetPrinting)().Last()
        Member(f, "cmbSessionCode").Text = "26"
        Member(f, "cmbCourseCode").Text = Course
        Member(f, "cmbPart").Text = "MST P1"
        Click(Member(f, "cmdShowList"))
        Return f
    End Function

    ''' <summary>The pages that Print Preview draws (Mono's preview may lay the document out again:
    ''' each layout starts the count afresh).</summary>
    Private Shared Function PreviewPages(ByVal f As frmMarksSheetPrinting, ByVal m As ModalAnswerer) As Integer
        Dim pages As Integer = 0
        Dim pd As System.Drawing.Printing.PrintDocument = Member(f, "PD")
        Dim count As System.Drawing.Printing.PrintPageEventHandler = Sub(s, e) pages += 1
        Dim restart As System.Drawing.Printing.PrintEventHandler = Sub(s, e) pages = 0
        AddHandler pd.BeginPrint, restart
        AddHandler pd.PrintPage, count
        Click(Member(f, "cmdPrintPreview"))
        RemoveHandler pd.PrintPage, count
        RemoveHandler pd.BeginPrint, restart
        Return pages
    End Function

    <SetUp>
    Public Sub MakeRows()
        CleanUp()
        TestDb.Exec("Insert Into P_Course (CourseCode,Course_Desc,Active,IsSemesterSys) Values (@p0,'MST course','Y','N')", Course)
        TestDb.Exec("Insert Into P_Course_Part (CourseCode,Part,Part_Seq_No) Values (@p0,'MST P1',1)", Course)
        TestDb.Exec("Insert Into P_Course_Subject (CourseCode,Part_Seq_No,SemesterNo,SubjectCode,SeqNo,SubjectName) Values (@p0,1,0,'MST1',1,'MST Physics'),(@p0,1,0,'MST2',2,'MST Chemistry')", Course)
        TestDb.Exec("Insert Into P_Papers_Subject (CourseCode,Part_Seq_No,SemesterNo,SubjectCode,PaperNo,PaperName,Max_Marks_Ext,Max_Marks_Int,Pass_Marks_Ext,Pass_Marks_Int) Values " &
                    "(@p0,1,0,'MST1',1,'Mechanics',70,30,25,10),(@p0,1,0,'MST1',2,'Optics',70,30,25,10),(@p0,1,0,'MST2',1,'Organic',100,0,35,0)", Course)
        TestDb.Exec("Insert Into P_Student (Registration_No,StudentName,MotherName,CourseCode) Values (@p0,'MST Asha','MST Mother A',@p2),(@p1,'MST Bela','MST Mother B',@p2)", Failing, Passing, Course)
        TestDb.Exec("Insert Into P_RollNumbers (RegNo,PartSeqNo,SemesterNo,RollNumber) Values (@p0,1,0,'MST-101')", Failing)
        TestDb.Exec("Insert Into P_MarksSheetInfo (Registration_No,Part_Seq_No,SemesterNo,RollNumber,MarksSheetDate,ObtMarks,PassingYear) Values (@p0,1,0,'MST-202','2027-04-30',250,2027)", Passing)
        ' -9999 absent and -8888 no mark, as the marks entry for the marks sheet stores them.
        TestDb.Exec("Insert Into P_MarksOnMarksSheet (SessionCode,RegNo,PartSeqNo,SemesterNo,SubjectCode,PaperNo,ExtObtMarks,IntObtMarks) Values " &
                    "(26,@p0,1,0,'MST1',1,-9999,20),(26,@p0,1,0,'MST1',2,20,15),(26,@p0,1,0,'MST2',1,60,-8888)," &
                    "(26,@p1,1,0,'MST1',1,40,20),(26,@p1,1,0,'MST1',2,25,10),(26,@p1,1,0,'MST2',1,35,-8888)", Failing, Passing)
    End Sub

    <TearDown>
    Public Sub CleanUp()
        For Each f In Application.OpenForms.OfType(Of frmMarksSheetPrinting)().ToList()
            f.Dispose()
        Next
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) TypeOf x Is Global.BriraTo.frmMarksOnMarksSheet OrElse TypeOf x Is Global.BriraTo.frmMarksSheetInfo).ToList()
            f.Dispose()
        Next
        DatabaseSetUp.AsAdmin()
        TestDb.Exec("Delete From P_MarksOnMarksSheet Where RegNo In (@p0,@p1)", Failing, Passing)
        TestDb.Exec("Delete From P_SubjectsChoosen Where Registration_No In (@p0,@p1)", Failing, Passing)
        TestDb.Exec("Delete From P_NominalRollDetails Where RefNo='MSTREF'")
        TestDb.Exec("Delete From P_NominalRollTitle Where RefNo='MSTREF'")
        TestDb.Exec("Delete From P_MarksSheetInfo Where Registration_No In (@p0,@p1)", Failing, Passing)
        TestDb.Exec("Delete From P_RollNumbers Where RegNo In (@p0,@p1)", Failing, Passing)
        TestDb.Exec("Delete From P_Student Where Registration_No In (@p0,@p1)", Failing, Passing)
        TestDb.Exec("Delete From P_Papers_Subject Where CourseCode=@p0", Course)
        TestDb.Exec("Delete From P_Course_Subject Where CourseCode=@p0", Course)
        TestDb.Exec("Delete From P_Course_Part Where CourseCode=@p0", Course)
        TestDb.Exec("Delete From P_Course Where CourseCode=@p0", Course)
        TestDb.Exec("Delete From P_ServiceAuthentication Where U_ID=@p0", User)
    End Sub

    <Test>
    Public Sub MenuItemListsTheStudentsAndPreviewsTheirMarksSheets()
        Dim f = ShownForm()
        Assert.That(f.MdiParent, [Is].SameAs(Global.BriraTo.My.MyProject.Forms.MDIParent1))
        Dim g As DataGridView = Member(f, "Grid")
        Assert.That(Enumerable.Range(0, g.RowCount).Select(Function(r) String.Join("|", g.Rows(r).Cells.Cast(Of DataGridViewCell).Skip(1).Select(Function(c) CStr(c.Value)))),
                    [Is].EqualTo({"9200001|MST-101|MST Asha|MST Mother A", "9200002|MST-202|MST Bela|MST Mother B"}), "roll numbers from the roll numbers and from the marks sheet info")

        Assert.That(f.MarksSheet(Failing).Select(Function(l) String.Join("|", l)), [Is].EqualTo({
            "MST Physics||||||||",
            "  Mechanics|70|25|ABS|30|10|20|100|20",
            "  Optics|70|25|20|30|10|15|100|35",
            "MST Chemistry||||||||",
            "  Organic|100|35|60|0|0|-|100|60",
            "Total|240||80|60||35|300|115",
            "Result||||||||FAIL"}), "absent and failed in Physics; no internal mark where the paper has none")
        Assert.That(f.MarksSheet(Passing).Last().Last(), [Is].EqualTo("PASS"))

        Using m As New ModalAnswerer(DialogResult.Cancel)
            Assert.That(PreviewPages(f, m), [Is].EqualTo(2), "one page for each ticked student")
            Assert.That(m.Seen.Count, [Is].EqualTo(1), "the preview")
        End Using
    End Sub

    <Test>
    Public Sub PermissionOfUserGivesAdminEveryRightAndAUserTheRightsOfTheirRow()
        Dim Rights = Function(p As PermissionOfUser) String.Join("", {p.AddNew, p.Modify, p.Delete, p.Display, p.Print, p.PrintDuplicate})
        Using m As New ModalAnswerer(MsgBoxResult.Ok)
            Assert.That(Rights(New PermissionOfUser(914)), [Is].EqualTo("YYYYYY"), "ADMIN, with no row")
        End Using
        TestDb.Exec("Insert Into P_ServiceAuthentication (ServiceNo,U_ID,Allowed,AddNew,Mod,Del,Disp,Prn,PrnDupt) Values (914,@p0,'1','N','Y','N','Y','N','Y')", User)
        Global.BriraTo.DatabaseLibrary.IntactTool.AddCoockieEncripted("G__CURRENT_UID", User)
        Using m As New ModalAnswerer(MsgBoxResult.Ok)
            Assert.That(Rights(New PermissionOfUser(914)), [Is].EqualTo("NYNYNY"))
        End Using

        ' That user may not print: the preview is refused.
        Dim f = ShownForm()
        Using m As New ModalAnswerer(MsgBoxResult.Ok)
            Assert.That(PreviewPages(f, m), [Is].EqualTo(0))
            Assert.That(m.Seen.Count, [Is].EqualTo(1))
            Assert.That(m.Seen(0), Does.EndWith("You are not authorised to print marks sheet."))
        End Using
    End Sub

    <Test>
    Public Sub MarksEntryAfterAPapersMarksAreDeletedSavesTheMarks()
        TestDb.Exec("Update P_Student Set Enrollment_No='MSTE' || Registration_No,FatherName='MST Father' Where Registration_No In (@p0,@p1)", Failing, Passing)
        TestDb.Exec("Insert Into P_NominalRollTitle (RefNo,SessionCode,CourseCode,Part_Seq_No,SemesterNo,NoOfPapers,NoOfOptionalPapers,NominalRollType) Values ('MSTREF',@p0,@p1,1,0,2,0,'Regular')", CShort(Global.BriraTo.CommonLibrary.G__CUR_SESSIONCODE), Course)
        TestDb.Exec("Insert Into P_NominalRollDetails (RefNo,RegNo,SrNo) Values ('MSTREF',@p0,1),('MSTREF',@p1,2)", Failing, Passing)
        TestDb.Exec("Insert Into P_SubjectsChoosen (Registration_No,Part_Seq_No,SemesterNo,SubjectCode) Values (@p0,1,0,'MST1'),(@p1,1,0,'MST1')", Failing, Passing)
        Global.BriraTo.My.MyProject.Forms.MDIParent1.mnMarksEntryForMarksSheet.PerformClick()
        Dim f = Shown(Of Global.BriraTo.frmMarksOnMarksSheet)()
        f.cmbCourseCode.SelectedItem = Course
        f.cmbPart.SelectedItem = "MST P1"
        f.cmbSubjectCode.SelectedItem = "MST1"
        f.cmbPaperNo.SelectedItem = CByte(2)
        Click(f.cmdShow)
        Using m As New ModalAnswerer(DialogResult.Yes)
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {New KeyEventArgs(Keys.Control Or Keys.D)})
        End Using
        Assert.That(TestDb.Value("Select Count(*) From P_MarksOnMarksSheet Where RegNo In (@p0,@p1) And SubjectCode='MST1' And PaperNo=2", Failing, Passing), [Is].EqualTo(0), "Ctrl+D deletes the paper's marks")

        f.TxtTemp.Text = "33"
        Using m As New ModalAnswerer(DialogResult.Yes)
            Click(f.cmdSave)
        End Using
        Assert.That(TestDb.Value("Select ExtObtMarks From P_MarksOnMarksSheet Where RegNo=@p0 And SubjectCode='MST1' And PaperNo=2", CLng(f.Grid.TextMatrix(5, 4))), [Is].EqualTo(33), "the next Save saves")
    End Sub

    <Test>
    Public Sub MarksSheetInfoDeletesOnlyTheShownSemestersRecord()
        TestDb.Exec("Update P_Course Set IsSemesterSys='Y' Where CourseCode=@p0", Course)
        TestDb.Exec("Insert Into P_MarksSheetInfo (Registration_No,Part_Seq_No,SemesterNo,RollNumber,MarksSheetDate,ObtMarks,PassingYear) Values (@p0,1,1,'MST-S1','2027-01-30',120,2027),(@p0,1,2,'MST-S2','2027-06-30',130,2027)", Passing)
        Global.BriraTo.My.MyProject.Forms.MDIParent1.MarksSheetToolStripMenuItem.PerformClick()
        Dim f = Shown(Of Global.BriraTo.frmMarksSheetInfo)()
        f.txtRegNumber.Text = CStr(Passing)
        f.ActiveControl = f.txtPart
        f.txtPart.SelectedItem = "MST P1"
        Assert.That({f.cmbSemester.Text, f.txtRollNo.Text}, [Is].EqualTo({"1", "MST-S1"}))
        Using m As New ModalAnswerer(DialogResult.Yes)
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {New KeyEventArgs(Keys.Control Or Keys.D)})
        End Using
        Assert.That(TestDb.Value("Select String_Agg(SemesterNo::text, ',' Order By SemesterNo) From P_MarksSheetInfo Where Registration_No=@p0 And Part_Seq_No=1", Passing), [Is].EqualTo("0,2"), "Ctrl+D deletes semester 1's record")
    End Sub
End Class
