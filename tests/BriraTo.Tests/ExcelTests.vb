Imports BriraTo
Imports Npgsql
Imports System.Xml

''' <summary>"Send to Excel" from query screens of 005 and a payroll report of 001, checked in the
''' sheet that is written when Excel is made visible (the student list also opened on a student
''' with no city); and the admission screen's import of a new student from a workbook.</summary>
<TestFixture>
Public Class ExcelTests
    Private Const Ns As String = "urn:schemas-microsoft-com:office:spreadsheet"
    Private Const RegNo As Long = 99000101
    Private Const EmpID As Long = 990001
    Private shownBefore As String()

    ''' <summary>The cells ("B5" -> text) of the one workbook written since the test began.</summary>
    Private Function WrittenSheet() As Dictionary(Of String, String)
        Dim written = IO.Directory.GetFiles(ExcelFolder(), "*.xml").Except(shownBefore).ToList()
        Assert.That(written, Has.Count.EqualTo(1), "one workbook written to " & ExcelFolder())
        Dim doc As New XmlDocument()
        doc.Load(written(0))
        Dim nsm As New XmlNamespaceManager(doc.NameTable)
        nsm.AddNamespace("ss", Ns)
        Dim cells As New Dictionary(Of String, String)
        For Each row As XmlElement In doc.SelectNodes("//ss:Worksheet[1]/ss:Table/ss:Row", nsm)
            For Each cell As XmlElement In row.SelectNodes("ss:Cell[ss:Data]", nsm)
                cells(CommonLibrary.ExcelCol(64 + CInt(cell.GetAttribute("Index", Ns))) & row.GetAttribute("Index", Ns)) = cell.InnerText
            Next
        Next
        Return cells
    End Function

    <SetUp>
    Public Sub MakeRows()
        G__CURRENT_UID = "ADMIN"
        IO.Directory.CreateDirectory(ExcelFolder())
        shownBefore = IO.Directory.GetFiles(ExcelFolder(), "*.xml")
        CleanUp()
    End Sub

    <TearDown>
    Public Sub CleanUp()
        Dim open As New List(Of Form)
        For Each f As Form In Application.OpenForms
            If TypeOf f Is frmQueriesOnCertification OrElse TypeOf f Is frmNPSBallenceReport OrElse TypeOf f Is frmAdmission OrElse TypeOf f Is frmStudentList Then open.Add(f)
        Next
        For Each f In open
            f.Close()
        Next
        Application.DoEvents()
        Exec("Delete From P_TransferCertificate Where Registration_No=@p0", RegNo)
        Exec("Delete From P_StudentInPart Where Registration_No=@p0", RegNo)
        Exec("Delete From P_Student Where Registration_No=@p0", RegNo)
        Exec("Delete From P_Course_Part Where CourseCode='XLSC'")
        Exec("Delete From P_Course Where CourseCode='XLSC'")
        Exec("Delete From NPS_PreDetails Where EmpId=@p0", EmpID)
    End Sub

    <Test>
    Public Sub TransferCertificateQuerySendsTheListToExcel()
        Exec("Insert Into P_Student (Registration_No,StudentName,FatherName,CourseCode) Values (@p0,'Asha Rani','Ram Lal','BA')", RegNo)
        Exec("Insert Into P_TransferCertificate (Registration_No,CertificateNoPrefix,CertificateNo,IssueDate,CouseofLeaving,Remark,UserCode) " &
             "Values (@p0,'TC/',42,'2026-12-01','Passed','Clear','ADMIN')", RegNo)
        Dim frm As New frmQueriesOnCertification
        frm.Show()
        frm.TabControl1.SelectedTab = frm.TabPage2
        frm.rdbDate.Checked = False
        Click(frm.cmdSend)

        Dim cells = WrittenSheet()
        Assert.That(cells("A2"), [Is].EqualTo("List Of Students Who Have Got Transfer Certificate"))
        Assert.That(cells("A4"), [Is].EqualTo("Reg. Number"))
        Dim row = cells.First(Function(c) c.Key.StartsWith("A") AndAlso c.Value = RegNo.ToString()).Key.Substring(1)
        Assert.That(cells("B" & row), [Is].EqualTo("Asha Rani"))
        Assert.That(cells("E" & row), [Is].EqualTo("01-Dec-2026"))
        Assert.That(cells("G" & row), [Is].EqualTo("TC/ 42"))
        Assert.That(cells("H" & row), [Is].EqualTo("Passed"))
    End Sub

    <Test>
    Public Sub StudentListOpensWithAStudentWhoseCityIsNotStored()
        Exec("Insert Into P_Student (Registration_No,StudentName) Values (@p0,'Asha Rani')", RegNo)
        Global.BriraTo.My.MyProject.Forms.MDIParent1.StudentListToolStripMenuItem.PerformClick()
        Dim frm = Opened(Of frmStudentList)()
        Assert.That(frm, [Is].Not.Null, "the screen opened")
        Assert.That(frm.cmbCity.Items(0), [Is].EqualTo("All"))
        Assert.That(frm.cmbStudentType.Text, [Is].EqualTo("All"), "the load ran to its end")
    End Sub

    <Test>
    Public Sub StudentListSendsTheStudentsOfASectionToExcel()
        Exec("Insert Into P_Course (CourseCode,Course_Desc,Active) Values ('XLSC','XLS course','Y')")
        Exec("Insert Into P_Course_Part (CourseCode,Part,Part_Seq_No) Values ('XLSC','XLS P1',1)")
        Exec("Insert Into P_Student (Registration_No,FormNoPrefix,FormNo,StudentName,FatherName,MotherName,DOB,DOA,Gender,Address,Location,City,State,PIN," &
             "Contact_No1,Contact_No2,Email,CourseCode,Status,EnrollmentType,Remark,Citizenship,Religion,Category,StudCast,AadhaarNo,NadId) Values " &
             "(@p0,'F/',7,'Asha Rani','Ram Lal','Sita','2005-03-04','2026-07-01','Female','1 Main Road','Ward 2','Jaipur','Rajasthan','302001'," &
             "'98','','','XLSC','Continue','Regular','','Indian','Hindu','General','','','')", RegNo)
        Exec("Insert Into P_StudentInPart (Registration_No,Part_Seq_No,SessionCode,PartSection,DOU,IsExStudent) Values (@p0,1,@p1,'A','2026-07-01','N')", RegNo, CShort(G__CUR_SESSIONCODE))
        Global.BriraTo.My.MyProject.Forms.MDIParent1.StudentListToolStripMenuItem.PerformClick()
        Dim frm = Opened(Of frmStudentList)()
        frm.TabControl1.SelectedTab = frm.TabPage2
        frm.cmbCourseCode.Text = "XLSC"
        frm.cmbPart.Text = "XLS P1"
        frm.txtSection.Text = "a"
        frm.isFeeSubmitted.Checked = False
        Click(frm.cmdSend)

        Dim cells = WrittenSheet()
        Assert.That(cells("A2"), [Is].EqualTo("Who are in section A"))
        Assert.That(cells("D4"), [Is].EqualTo(RegNo.ToString()), "the one student of section A (the part has no subject to choose)")
        Assert.That(cells("F5"), [Is].EqualTo("Total Students : 1"))
    End Sub

    <Test>
    Public Sub NPSBalanceReportSendsMonthsAndTotalsToExcel()
        Exec("Insert Into NPS_PreDetails (EmpId,BalYear,BalMon,BasicPay,DA,PaidWithBillId) Values " &
             "(@p0,2024,4,12000,7125,'B-1'),(@p0,2024,5,12000,7125,''),(@p0,2024,6,12000,7135,'')", EmpID)
        Dim frm As New frmNPSBallenceReport
        frm.Show()
        frm.txtEmpID.Text = EmpID.ToString()
        Click(frm.cmdSedExcel)

        Dim cells = WrittenSheet()
        Dim head = CInt(cells.First(Function(c) c.Value = "Bal. Year.").Key.Substring(1))
        Assert.That(cells("E" & head), [Is].EqualTo("Pre. NPS(10%)"))
        Assert.That(cells("A" & head + 1), [Is].EqualTo("2024"))
        ' 10% of basic pay and DA, halves rounded up: 1912.5 gives 1913, 1913.5 gives 1914.
        Assert.That(cells("E" & head + 1), [Is].EqualTo("1913"))
        Assert.That(cells("E" & head + 3), [Is].EqualTo("1914"))
        Assert.That(cells("F" & head + 1), [Is].EqualTo("B-1"))
        Assert.That(cells("A" & head + 4), [Is].EqualTo("Total Previous NPS : 5740"))
        Assert.That(cells("A" & head + 5), [Is].EqualTo("Total NPS Deducted : 1913"))
        Assert.That(cells("A" & head + 6), [Is].EqualTo("Balance NPS : 3827"))
    End Sub

    <Test>
    Public Sub AdmissionScreenTakesANewStudentFromTheWorkbook()
        ' The workbook the screen opens, rows from 4: key, name, father, mother, address, ... PIN
        ' in I, date of birth in Q.
        IO.Directory.CreateDirectory("C:")
        IO.Directory.CreateDirectory("C:\NewPhoto\")
        IO.File.WriteAllText("C:\\NewStudentsData.xls",
            "<?xml version=""1.0""?><Workbook xmlns=""" & Ns & """ xmlns:ss=""" & Ns & """><Worksheet ss:Name=""Sheet1""><Table>" &
            "<Row ss:Index=""3""><Cell><Data ss:Type=""String"">Key</Data></Cell><Cell><Data ss:Type=""String"">Name</Data></Cell></Row>" &
            "<Row><Cell><Data ss:Type=""String"">K-77</Data></Cell><Cell><Data ss:Type=""String"">ravi kumar</Data></Cell></Row>" &
            "<Row><Cell><Data ss:Type=""String"">K-78</Data></Cell><Cell><Data ss:Type=""String"">sita devi</Data></Cell>" &
            "<Cell><Data ss:Type=""String"">mohan lal</Data></Cell><Cell ss:Index=""9""><Data ss:Type=""Number"">110001</Data></Cell>" &
            "<Cell ss:Index=""17""><Data ss:Type=""DateTime"">2005-03-04T00:00:00.000</Data></Cell></Row>" &
            "</Table></Worksheet></Workbook>")
        Dim frm As New frmAdmission
        frm.Show()
        Application.DoEvents()
        frm.byteOperation = GC__ADDNEW
        Dim typeKey As Action(Of Form) = Sub(box)
                                             box.Controls.OfType(Of TextBox)().First().Text = "K-78"
                                             box.AcceptButton.PerformClick()
                                         End Sub
        Using m As New ModalAnswerer(typeKey)
            frm.GetType().GetMethod("frmAdmission_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                Invoke(frm, {frm, New KeyEventArgs(Keys.Control Or Keys.G)})
            Assert.That(m.Seen, Has.Count.EqualTo(1))
        End Using

        Assert.That(frm.txtStudentName.Text, [Is].EqualTo("Sita Devi"))
        Assert.That(frm.txtFatherName.Text, [Is].EqualTo("Mohan Lal"))
        Assert.That(frm.txtPIN.Text, [Is].EqualTo("110001"))
        Assert.That(frm.dtDOB.Value.Date, [Is].EqualTo(New Date(2005, 3, 4)))
    End Sub
End Class
