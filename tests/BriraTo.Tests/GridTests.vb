Imports BriraTo

''' <summary>The forms' grids, through two screens: one that fills its grid from the database and
''' one whose cell editor (a text box laid over the current cell) writes back into the grid.</summary>
<TestFixture>
Public Class GridTests
    Private Const Course As String = "GRIDT"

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
        CleanUp()
        Exec("Insert Into P_Course (CourseCode,Course_Desc,Active) Values (@p0,'Grid test course','Y')", Course)
        Exec("Insert Into P_Course_Part (CourseCode,Part,Part_Seq_No,FeeBookNo,FeeBookNoP,NoOfCPapers,NoOfOPapers) Values (@p0,'GP1',1,11,12,3,2)", Course)
        Exec("Insert Into P_Course_Part (CourseCode,Part,Part_Seq_No,FeeBookNo,FeeBookNoP,NoOfCPapers,NoOfOPapers) Values (@p0,'GP2',2,21,22,4,1)", Course)
        Exec("Insert Into P_FeeHeads (FH_Code,FH_Desc,FH_Type,Active) Values ('GT1','Grid test tuition','F','Y'),('GT2','Grid test library','F','Y')")
        Exec("Insert Into P_FH_InVoucher (SessionCode,V_Type,FH_Code,Sequence_No,GroupTitle,GroupSeqNo) " &
             "Select @p0,VoucherTypeCode,'GT1',240,'G',1 From TblVoucherType Where VoucherTypeCode>100 And VoucherTypeCode<=102 And VoucherCategory='REC' Union All " &
             "Select @p0,VoucherTypeCode,'GT2',241,'G',1 From TblVoucherType Where VoucherTypeCode>100 And VoucherTypeCode<=102 And VoucherCategory='REC'", CShort(G__CUR_SESSIONCODE))
    End Sub

    <TearDown>
    Public Sub CleanUp()
        Dim open As New List(Of Form)
        For Each f As Form In Application.OpenForms
            If TypeOf f Is frmCoursePart OrElse TypeOf f Is frmInstallmentSetting Then open.Add(f)
        Next
        For Each f In open
            f.Close()
        Next
        Application.DoEvents()
        If Not Global.BriraTo.My.MyProject.Forms.MDIParent1.Visible Then DatabaseSetUp.ShowMainWindow()
        Exec("Delete From P_StudentInPart Where Registration_No=9150001")
        Exec("Delete From P_Student Where Registration_No=9150001")
        Exec("Delete From P_Installment Where CourseCode=@p0", Course)
        Exec("Delete From P_Course_Part Where CourseCode=@p0", Course)
        Exec("Delete From P_Course Where CourseCode=@p0", Course)
        Exec("Delete From P_FH_InVoucher Where FH_Code In ('GT1','GT2')")
        Exec("Delete From P_FeeHeads Where FH_Code In ('GT1','GT2')")
    End Sub

    <Test>
    Public Sub CoursePartsFillTheGridAndTypingAPartSelectsItsRow()
        ModuleLinkLibrary.ShowCoursePartForm(1)
        Dim f = OpenedForm(Of frmCoursePart)()
        Dim g = f.Grid
        Dim first As Integer = -1
        For r As Integer = 1 To g.Rows - 1
            If g.TextMatrix(r, 5) = Course Then first = r : Exit For
        Next
        Assert.That(first, [Is].GreaterThan(0), "the course's parts are in the grid")
        Assert.That({g.TextMatrix(first, 6), g.TextMatrix(first, 7), g.TextMatrix(first, 8), g.TextMatrix(first, 9), g.TextMatrix(first, 10), g.TextMatrix(first, 11)},
                    [Is].EqualTo({"1", "GP1", "11", "12", "3", "2"}))
        Assert.That({g.TextMatrix(first + 1, 5), g.TextMatrix(first + 1, 7)}, [Is].EqualTo({Course, "GP2"}))
        Assert.That(g.TextMatrix(g.Rows - 1, 5), [Is].Not.Empty, "the spare row is dropped")
        Assert.That({g.Row, g.ColSel}, [Is].EqualTo({1, g.Cols - 1}), "the first row is selected")

        f.txtPart.Text = "gp2"
        Assert.That({g.Row, g.ColSel}, [Is].EqualTo({first + 1, g.Cols - 1}), "typing a part selects its row")
    End Sub

    <Test>
    Public Sub APartOpenedWithKeyOneAndRenamedIsNotDeletedWhileStudentsAreInIt()
        Exec("Insert Into P_Student (Registration_No,StudentName,FatherName,CourseCode,Status,EnrollmentType,DOB) Values (9150001,'Grid Student','Grid Father',@p0,'Continue','Regular','2000-01-01')", Course)
        Exec("Insert Into P_StudentInPart (Registration_No,Part_Seq_No,SessionCode,PartSection) Values (9150001,1,@p0,'A')", CShort(G__CUR_SESSIONCODE))
        Exec("Update P_Course_Part Set PrintSubjectsOnVoucher=0 Where CourseCode=@p0", Course)
        ModuleLinkLibrary.ShowCoursePartForm(1)
        Dim f = OpenedForm(Of frmCoursePart)()
        Dim g = f.Grid
        For r As Integer = 1 To g.Rows - 1
            If g.TextMatrix(r, 5) = Course AndAlso g.TextMatrix(r, 7) = "GP1" Then g.Row = r : Exit For
        Next
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {New KeyPressEventArgs("1"c)})
        Assert.That({f.txtPart.Text, f.txtSequenceNumber.Text, CStr(f.ByteOperation)}, [Is].EqualTo({"GP1", "1", "2"}), "key 1 opens the row to modify")

        f.txtPart.Text = "GP1 renamed"
        Using m As New ModalAnswerer(MsgBoxResult.Ok)
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New KeyEventArgs(Keys.D Or Keys.Control)})
            Assert.That(m.Seen.Count, [Is].EqualTo(1))
            Assert.That(m.Seen(0), Does.Contain("Deletion Ristricted"))
        End Using
        Assert.That(Value("Select Count(*) From P_Course_Part Where CourseCode=@p0 And Part_Seq_No=1", Course), [Is].EqualTo(1L), "the part stays")
        Assert.That(f.ByteOperation, [Is].EqualTo(2), "a refused delete leaves the part open to modify")
    End Sub

    <Test>
    Public Sub AmountsTypedInTheCellEditorGoIntoTheGridAndTheTotal()
        ModuleLinkLibrary.ShowInstallmentSettingForm(1)
        Dim f = OpenedForm(Of frmInstallmentSetting)()
        Dim g = f.Grid
        Dim r As Integer = -1
        For i As Integer = 1 To g.Rows - 1
            If g.TextMatrix(i, 1) = "GT1" Then r = i : Exit For
        Next
        Assert.That(r, [Is].GreaterThan(0), "the fee heads set in the receipt fill the grid")
        Assert.That({g.TextMatrix(r, 5), g.TextMatrix(r + 1, 1), g.TextMatrix(r + 1, 5)}, [Is].EqualTo({"Grid test tuition", "GT2", "Grid test library"}))

        g.Row = r
        f.TxtTemp.Text = "1500"
        Dim keyDown = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        keyDown.Invoke(f.TxtTemp, {New KeyEventArgs(Keys.Down)})
        Assert.That({g.Row, f.TxtTemp.Text}, [Is].EqualTo({r + 1, ""}), "the editor moves to the next row's amount")
        f.TxtTemp.Text = "250.5"
        keyDown.Invoke(f.TxtTemp, {New KeyEventArgs(Keys.Up)})
        Assert.That({g.Row, f.TxtTemp.Text}, [Is].EqualTo({r, "1500"}))

        Assert.That({g.TextMatrix(r, 6), g.TextMatrix(r + 1, 6)}, [Is].EqualTo({"1500", "250.5"}))
        Assert.That(f.lblSum.Text, [Is].EqualTo(FormatNum(1750.5, 2)))
    End Sub

    <Test>
    Public Sub ANewInstallmentNumberAfterAnExistingOneStartsWithoutItsDescription()
        ModuleLinkLibrary.ShowInstallmentSettingForm(1)
        Dim f = OpenedForm(Of frmInstallmentSetting)()
        Dim vType = Value("Select VoucherTypeCode From TblVoucherType Where VoucherTypeName=@p0", f.cmbVoucher.Text)
        Exec("Insert Into P_Installment (SessionCode,V_Type,CourseCode,Part_Seq_No,Gender,Category,EnrollType,Installment_No,InstallmentDate,Inst_Description) " &
             "Values (@p0,@p1,@p2,1,'Male',@p3,'Regular',1,'2026-07-01','Grid test first')", CShort(G__CUR_SESSIONCODE), vType, Course, f.cmbCategory.Text)
        f.cmbCourseCode.Text = Course
        f.cmbPart.Text = "GP1"
        f.txtInstNo.Text = "1"
        Raise(f.txtInstNo, "LostFocus")
        Assert.That({f.txtOperation.Text, f.txtInstDesc.Text}, [Is].EqualTo({"ALTER", "Grid test first"}))

        f.txtInstNo.Text = "77"
        Raise(f.txtInstNo, "LostFocus")
        Assert.That({f.txtOperation.Text, f.txtInstDesc.Text}, [Is].EqualTo({"NEW", ""}), "the shown instalment's description is not saved with the new one")
    End Sub
End Class
