Imports BriraTo
Imports System.Reflection

''' <summary>The monthly attendance report, the password change, the terminal
''' lock and the about box, each opened by its menu item or toolbar button. (The backup restored by
''' frmRestoreToSQLServer is DatabaseTests' test.)</summary>
<TestFixture>
Public Class MonthlyAttendanceAndUserScreensTests
    Private Const Course As String = "MFBC"
    Private Const User As String = "MFBUSR"
    Private Day As Date

    Private Shared Function StoredPassword(ByVal uid As String) As String
        Using cn = TestDb.Connection()
            Using cmd As New Npgsql.NpgsqlCommand("Select Password From P_User Where U_ID=@u", cn)
                cmd.Parameters.AddWithValue("u", uid)
                Dim v = cmd.ExecuteScalar()
                Return If(v Is Nothing, Nothing, Trim(Decrypt_v1(CStr(v))))
            End Using
        End Using
    End Function

    <SetUp>
    Public Sub MakeRows()
        DatabaseSetUp.AsAdmin()
        Day = G__CUR_DATE.Date
        CleanUp()
        TestDb.Exec("Insert Into P_User (U_ID,U_Name,U_Type,Password,Active) Values (@p0,'MFB User','O',@p1,'Y')", User, Encrypt_v1("old1"))
        TestDb.Exec("Insert Into P_Course (CourseCode,Course_Desc,Active) Values (@p0,'MFB course','Y')", Course)
        TestDb.Exec("Insert Into P_Course_Part (CourseCode,Part,Part_Seq_No) Values (@p0,'MFB P1',1)", Course)
        For i As Integer = 1 To 3
            TestDb.Exec("Insert Into P_Student (Registration_No,StudentName,FatherName,CourseCode,Status) Values (@p0,@p1,'MFB Father',@p2,'Continue')", 9200000L + i, "MFB Student " & i, Course)
            TestDb.Exec("Insert Into P_StudentInPart (Registration_No,Part_Seq_No,SessionCode,PartSection) Values (@p0,1,@p1,'Y')", 9200000L + i, CShort(G__CUR_SESSIONCODE))
        Next
    End Sub

    <TearDown>
    Public Sub CleanUp()
        Dim open As New List(Of Form)
        For Each f As Form In Application.OpenForms
            If TypeOf f Is frmDailyAttendanceSheet OrElse TypeOf f Is frmAttendanceReportMonthly OrElse TypeOf f Is frmChangePassword OrElse
               TypeOf f Is frmAboutProduct Then open.Add(f)
        Next
        For Each f In open
            f.Dispose()
        Next
        DatabaseSetUp.AsAdmin()
        TestDb.Exec("Delete From P_User Where U_ID=@p0", User)
        TestDb.Exec("Delete From P_DailyAttendanceEntry Where RegNo Between 9200000 And 9200099")
        TestDb.Exec("Delete From P_StudentInPart Where Registration_No Between 9200000 And 9200099")
        TestDb.Exec("Delete From P_Student Where Registration_No Between 9200000 And 9200099")
        TestDb.Exec("Delete From P_Course_Part Where CourseCode=@p0", Course)
        TestDb.Exec("Delete From P_Course Where CourseCode=@p0", Course)
        TestDb.Exec("Delete From P_PrintSetupEnvironment Where SetupFor='AttendanceMonthly'")
    End Sub

    <Test>
    Public Sub DaysAttendanceEnteredIsCountedInTheMonthlyReport()
        ' A day of the month before: not part of this month's report.
        TestDb.Exec("Insert Into P_DailyAttendanceEntry (AttendanceDate,RegNo) Values (@p0,9200001)", New Date(Day.Year, Day.Month, 1).AddDays(-1))

        Global.BriraTo.My.MyProject.Forms.MDIParent1.MNDailyAttendanceEntry.PerformClick()
        Dim d = Opened(Of frmDailyAttendanceSheet)()
        d.dtDate.Value = Day
        d.cmbCourseCode.SelectedItem = Course
        d.cmbPart.SelectedItem = "MFB P1"
        d.txtSection.Text = "Y"
        Click(d.cmdShow)
        d.Grid.TextMatrix(3, 4) = "A"
        Using m As New ModalAnswerer(MsgBoxResult.Ok)
            Click(d.cmdSave)
            Assert.That(m.Seen(0), Does.Contain("Attendance Saved"))
        End Using

        Global.BriraTo.My.MyProject.Forms.MDIParent1.MNAttendanceReportMonthly.PerformClick()
        Dim r = Opened(Of frmAttendanceReportMonthly)()
        Assert.That(r, [Is].Not.Null, "the menu opens the monthly report")
        r.dtDate.Value = Day
        r.cmbCourseCode.SelectedItem = Course
        r.cmbPart.SelectedItem = "MFB P1"
        r.txtSection.Text = "Y"
        r.rdbReg.Checked = True
        Dim setup As Action(Of Form) = Sub(f)
                                           Dim s = DirectCast(f, frmReportSetupDialog)
                                           s.txtNFontSize.Text = "10" : s.txtColWidthRatio.Text = "10" : s.cmbFontFace.Text = "Verdana"
                                           Click(s.cmdSave)
                                       End Sub
        Using m As New ModalAnswerer(setup)
            Click(r.cmdSetup)
        End Using
        Dim pages As Integer = 0
        AddHandler r.PD.PrintPage, Sub(s, e) pages += 1
        ' The preview is closed once it has drawn its pages, as a person closes it after a look.
        Dim look As Action(Of Form) = Sub(f)
                                          Dim until As Date = Now.AddSeconds(10)
                                          Do While pages = 0 AndAlso Now < until
                                              Application.DoEvents()
                                              Threading.Thread.Sleep(20)
                                          Loop
                                          f.Close()
                                      End Sub
        Using m As New ModalAnswerer(look)
            Click(r.cmdPrintPreview)
        End Using
        Assert.That(pages, [Is].GreaterThan(0), "the report is drawn in the preview")
        Dim g = r.Grid
        Dim rows As New List(Of String)
        For i As Integer = 6 To g.Rows - 1
            rows.Add(String.Join(" ", g.TextMatrix(i, 1), g.TextMatrix(i, 4), g.TextMatrix(i, 5), g.TextMatrix(i, 6), g.TextMatrix(i, 7)))
        Next
        Assert.That(rows, [Is].EqualTo({"9200001 1 1 0 100.00", "9200002 1 1 0 100.00", "9200003 1 0 1 0.00"}),
                    "one day marked this month: present, absent and percentage of each student")
    End Sub

    <Test>
    Public Sub PasswordChangeNeedsTheOldPassword()
        G__CURRENT_UID = User
        G__CURRENT_UNAME = "MFB User"
        Global.BriraTo.My.MyProject.Forms.MDIParent1.mnChangePassword.PerformClick()
        Dim f = Opened(Of frmChangePassword)()
        f.txtOldPassword.Text = "wrong"
        f.txtNewPassword.Text = "new2"
        f.txtRetypePassword.Text = "new2"
        Using m As New ModalAnswerer(MsgBoxResult.Ok)
            Click(f.cmdChange)
            Assert.That(m.Seen(0), Does.Contain("Old Password Is Not Correct"))
        End Using
        Assert.That(StoredPassword(User), [Is].EqualTo("old1"), "a wrong old password changes nothing")

        f.txtOldPassword.Text = "old1"
        f.txtNewPassword.Text = "new2"
        f.txtRetypePassword.Text = "new3"
        Using m As New ModalAnswerer(MsgBoxResult.Ok)
            Click(f.cmdChange)
            Assert.That(m.Seen(0), Does.Contain("Password Mismatch"))
        End Using
        Assert.That(StoredPassword(User), [Is].EqualTo("old1"))

        f.txtRetypePassword.Text = "new2"
        Using m As New ModalAnswerer(MsgBoxResult.Ok)
            Click(f.cmdChange)
            Assert.That(m.Seen(0), Does.Contain("Password Changed"))
        End Using
        Assert.That(StoredPassword(User), [Is].EqualTo("new2"), "kept as frmUserCreation keeps it, so the log-on reads it")
        Assert.That(StoredPassword("ADMIN"), [Is].EqualTo("admin"), "only the signed-in user's password changes")
    End Sub

    <Test>
    Public Sub TerminalLockHoldsUntilTheUsersPasswordIsTyped()
        G__CURRENT_UID = User
        Dim stillLocked As New List(Of Boolean)
        Dim unlock As Action(Of Form) =
            Sub(f)
                Dim l = DirectCast(f, frmTerminalLock)
                f.DialogResult = DialogResult.Cancel
                Application.DoEvents()
                stillLocked.Add(l.Visible)
                l.txtPassword.Text = "admin"
                Click(l.cmdUnlock)
                stillLocked.Add(l.Visible)
                l.txtPassword.Text = "old1"
                Click(l.cmdUnlock)
            End Sub
        Using m As New ModalAnswerer(unlock, MsgBoxResult.Ok)
            Global.BriraTo.My.MyProject.Forms.MDIParent1.TSLock.PerformClick()
            Assert.That(m.Seen.Count, [Is].EqualTo(2))
            Assert.That(m.Seen(1), Does.Contain("Invalid Password"))
        End Using
        Assert.That(stillLocked, [Is].EqualTo({True, True}), "neither closing nor another user's password unlocks it")
        Assert.That(Global.BriraTo.My.MyProject.Forms.frmTerminalLock.Visible, [Is].False, "the user's own password unlocks it")
    End Sub

    <Test>
    Public Sub AboutProductShowsTheLicenceThatWasRead()
        ' As SetLicenseEnv leaves them after reading License.int at the start.
        Dim keep = {G__COMPANYNAME, G__LICENSENUMBER, CStr(G__NOOFUSERS)}
        Dim keepExp = G__EXPDATE
        Try
            G__COMPANYNAME = "MFB College" : G__LICENSENUMBER = "MFB-0042" : G__NOOFUSERS = 5 : G__EXPDATE = New Date(2031, 3, 31)
            Global.BriraTo.My.MyProject.Forms.MDIParent1.AboutProductToolStripMenuItem.PerformClick()
            Dim f = Opened(Of frmAboutProduct)()
            Assert.That({f.lblCompany.Text.Split(CChar(vbCr))(0), f.lblLicenseNo.Text, f.lblUsers.Text, f.lblExpiry.Text},
                        [Is].EqualTo({"MFB College", "MFB-0042", "5", "31-Mar-2031"}))
        Finally
            G__COMPANYNAME = keep(0) : G__LICENSENUMBER = keep(1) : G__NOOFUSERS = CInt(Val(keep(2))) : G__EXPDATE = keepExp
        End Try
    End Sub
End Class
