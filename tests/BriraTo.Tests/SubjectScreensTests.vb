Imports BriraTo
Imports System.Reflection

''' <summary>The subject masters and the subjects opted list: papers in subject, subject
''' selection setting and the list of students of the checked subjects.</summary>
<TestFixture>
Public Class SubjectScreensTests
    Private Const Course As String = "SSTC"
    Private Const User As String = "SSTUSR"

    Private Shared Sub KeyDown(ByVal f As Form, ByVal key As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {New KeyEventArgs(key)})
    End Sub

    <SetUp>
    Public Sub MakeRows()
        CleanUp()
        Exec("Insert Into P_Course (CourseCode,Course_Desc,Active,IsSemesterSys) Values (@p0,'SST course','Y','N')", Course)
        Exec("Insert Into P_Course_Part (CourseCode,Part,Part_Seq_No) Values (@p0,'SST P1',1)", Course)
        Exec("Insert Into P_Course_Subject (CourseCode,Part_Seq_No,SemesterNo,SubjectCode,SubjectName,IsActive) Values (@p0,1,0,'SSTS','SST subject','Y')", Course)
        Exec("Insert Into P_Papers_Subject (CourseCode,Part_Seq_No,SemesterNo,SubjectCode,PaperNo,PaperName,Max_Marks_Ext,Max_Marks_Int,Pass_Marks_Ext,Pass_Marks_Int) Values (@p0,1,0,'SSTS',1,'SST paper one',70,30,25,10)", Course)
        Exec("Insert Into P_SubjectSelectionSetting (CourseCode,Part_Seq_No,SemesterNo,SubjectNo,SameC,OtherC,VocationalS,CoCurrS) Values (@p0,1,0,1,'Yes','Yes','No','No')", Course)
        Exec("Insert Into P_ServiceAuthentication (ServiceNo,U_ID,Allowed,AddNew,Mod,Del,Disp,Prn,PrnDupt) Values (410,@p0,'1','Y','Y','N','Y','Y','Y')", User)
    End Sub

    <TearDown>
    Public Sub CleanUp()
        Dim open As New List(Of Form)
        For Each f As Form In Application.OpenForms
            If TypeOf f Is frmPapersSubject OrElse TypeOf f Is frmSubjectSelectionSetting OrElse TypeOf f Is frmSubjectOpted Then open.Add(f)
        Next
        For Each f In open
            f.Close()
        Next
        Application.DoEvents()
        DatabaseSetUp.AsAdmin()
        Exec("Delete From P_ServiceAuthentication Where U_ID=@p0", User)
        For Each table In {"P_SubjectSelectionSetting", "P_Papers_Subject", "P_Course_Subject", "P_Course_Part", "P_Course"}
            Exec("Delete From " & table & " Where CourseCode=@p0", Course)
        Next
    End Sub

    <Test>
    Public Sub ANewPaperNumberTypedOverALoadedPaperIsAdded()
        ModuleLinkLibrary.ShowPapersInSubjectForm(1)
        Dim f = Opened(Of frmPapersSubject)()
        f.cmbCourseCode.SelectedItem = Course
        f.cmbPart.SelectedItem = "SST P1"
        f.cmbSubjectCode.SelectedItem = "SSTS"
        f.txtPaperNo.Text = "1"
        Raise(f.txtPaperNo, "LostFocus")
        Assert.That(f.txtPaperName.Text, [Is].EqualTo("SST paper one"))

        f.txtPaperNo.Text = "2"
        Raise(f.txtPaperNo, "LostFocus")
        f.txtPaperName.Text = "SST paper two"
        Using m As New ModalAnswerer(DialogResult.Yes)
            Click(f.cmdSave)
        End Using
        Assert.That(Value("Select String_Agg(PaperNo || ' ' || PaperName, ',' Order By PaperNo) From P_Papers_Subject Where CourseCode=@p0", Course),
                    [Is].EqualTo("1 SST paper one,2 SST paper two"))
    End Sub

    <Test>
    Public Sub KeyOneOnAGridWithoutPapersLoadsNothing()
        ModuleLinkLibrary.ShowPapersInSubjectForm(1)
        Dim f = Opened(Of frmPapersSubject)()
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.Grid, {New KeyPressEventArgs("1"c)})
        Assert.That(f.ByteOperation, [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub ASettingWhoseDeleteIsRefusedIsStillSaved()
        G__CURRENT_UID = User
        ModuleLinkLibrary.ShowSubjectSelectionSetForm(1)
        Dim f = Opened(Of frmSubjectSelectionSetting)()
        f.cmbCourseCode.SelectedItem = Course
        f.cmbPart.SelectedItem = "SST P1"
        f.cmbSubjectNo.SelectedItem = "1"
        Assert.That(f.ComSameC.Text, [Is].EqualTo("Yes"))
        Using m As New ModalAnswerer(MsgBoxResult.Ok)
            KeyDown(f, Keys.Control Or Keys.D)
            Assert.That(m.Seen(0), Does.Contain("not authorised to delete"))
        End Using

        f.ComSameC.SelectedItem = "No"
        Using m As New ModalAnswerer(DialogResult.Yes)
            Click(f.cmdSave)
            Assert.That(m.Seen(0), Does.Contain("Save the changes"))
        End Using
        Assert.That(Value("Select SameC::text From P_SubjectSelectionSetting Where CourseCode=@p0", Course), [Is].EqualTo("No"))
    End Sub

    <Test>
    Public Sub StudentsOfSubjectsWithNoSubjectCheckedAsksForOne()
        Global.BriraTo.My.MyProject.Forms.MDIParent1.MNSubjectsOptedList.PerformClick()
        Dim f = Opened(Of frmSubjectOpted)()
        f.TabControl1.SelectedTab = f.TabPage2
        Using m As New ModalAnswerer(MsgBoxResult.Ok)
            Click(f.cmdSend)
            Assert.That(m.Seen(0), Does.Contain("Select At Least One Subject"))
        End Using
    End Sub
End Class
