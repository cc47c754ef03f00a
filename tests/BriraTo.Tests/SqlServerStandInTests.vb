Imports BriraTo

''' <summary>The SQL Server stand-in reads a number run into a word as SQL Server does
''' (Roll Number Feeding sends "Part_Seq_No=1Order By"), and after a restore of the database in use
''' the screens read it without a restart.</summary>
<TestFixture>
Public Class SqlServerStandInTests
    Private Const Course As String = "SSIC"

    <SetUp>
    Public Sub MakeRows()
        CleanUp()
        TestDb.Exec("Insert Into P_Course (CourseCode,Course_Desc,Active,IsSemesterSys) Values (@p0,'SSI course','Y','N')", Course)
        TestDb.Exec("Insert Into P_Course_Part (CourseCode,Part,Part_Seq_No) Values (@p0,'SSI P1',1)", Course)
        TestDb.Exec("Insert Into P_Student (Registration_No,StudentName,FatherName,CourseCode,Gender) Values " &
                    "(9300001,'SSI Dev','SSI Father D',@p0,'Male'),(9300002,'SSI Chitra','SSI Father C',@p0,'Female')," &
                    "(9300003,'SSI Asha','SSI Father A',@p0,'Female'),(9300004,'SSI Bala','SSI Father B',@p0,'Male')", Course)
        TestDb.Exec("Insert Into P_StudentInPart (Registration_No,Part_Seq_No,SessionCode) Values (9300001,1,26),(9300002,1,26),(9300003,1,26),(9300004,1,26)")
    End Sub

    <TearDown>
    Public Sub CleanUp()
        For Each f In Application.OpenForms.OfType(Of frmRollNoFeeding)().ToList()
            f.Dispose()
        Next
        TestDb.Exec("Delete From P_StudentInPart Where Registration_No Between 9300001 And 9300004")
        TestDb.Exec("Delete From P_Student Where Registration_No Between 9300001 And 9300004")
        TestDb.Exec("Delete From P_Course_Part Where CourseCode=@p0", Course)
        TestDb.Exec("Delete From P_Course Where CourseCode=@p0", Course)
    End Sub

    ''' <summary>Roll Number Feeding as the menu item opens it, with the test's course and part chosen.</summary>
    Private Shared Function RollNoFeeding() As frmRollNoFeeding
        Global.BriraTo.My.MyProject.Forms.MDIParent1.RollNumberFeedingToolStripMenuItem.PerformClick()
        Application.DoEvents()
        Dim f = Application.OpenForms.OfType(Of frmRollNoFeeding)().Last()
        f.cmbCourseCode.SelectedItem = Course
        f.cmbPart.SelectedItem = "SSI P1"
        Return f
    End Function

    Private Shared Function Listed(ByVal f As frmRollNoFeeding) As List(Of String)
        Dim regs As New List(Of String)
        For i As Integer = 5 To f.Grid.Rows - 1
            regs.Add(f.Grid.TextMatrix(i, 2))
        Next
        Return regs
    End Function

    <Test>
    Public Sub RollNumberFeedingListsThePartsStudentsInEachSortOrder()
        Dim f = RollNoFeeding()
        Assert.That(Listed(f), [Is].EqualTo({"9300003", "9300004", "9300002", "9300001"}), "by name")
        f.rdbReg.Checked = True
        Assert.That(Listed(f), [Is].EqualTo({"9300001", "9300002", "9300003", "9300004"}), "by registration number")
        f.chkFemaleFirst.Checked = True
        f.rdbStudName.Checked = True
        Assert.That(Listed(f), [Is].EqualTo({"9300003", "9300002", "9300004", "9300001"}), "female first, by name")
        f.rdbReg.Checked = True
        Assert.That(Listed(f), [Is].EqualTo({"9300002", "9300003", "9300001", "9300004"}), "female first, by registration number")
    End Sub

    <Test>
    Public Sub AfterARestoreOfTheDatabaseInUseAScreenReadsItsRows()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "BriraTo.SqlServerStandInTests")
        IO.Directory.CreateDirectory(folder)
        Dim main = Global.BriraTo.My.MyProject.Forms.MDIParent1
        main.BackupDatabaseToolStripMenuItem.PerformClick()
        Dim backup = Global.BriraTo.My.MyProject.Forms.frmBackupSQLServer
        backup.lblDatabaseFolder.Text = folder
        backup.txtBackupFile.Text = "SSI.BAK"
        Using m As New ModalAnswerer(DialogResult.OK)
            backup.CmdBackup.PerformClick()
            Assert.That(m.Seen(0), Does.Contain("Complete Backup Of Database."))
        End Using

        main.RestoreDatabaseToolStripMenuItem.PerformClick()
        Dim restore = Global.BriraTo.My.MyProject.Forms.frmRestoreToSQLServer
        Assert.That(restore.txtDatabaseName.Text, [Is].EqualTo(DatabaseLibrary.G__DATABASENAME), "the database in use")
        restore.lblBackupFile.Text = IO.Path.Combine(folder, "SSI.BAK")
        restore.lblDatabaseFolder.Text = folder
        Using m As New ModalAnswerer(DialogResult.OK)
            restore.CmdRestore.PerformClick()
            Assert.That(m.Seen(0), Does.Contain("Complete Restoring Database."))
        End Using

        Dim f = RollNoFeeding()
        Assert.That(f.cmbCourseCode.Items, Does.Contain(Course))
        Assert.That(Listed(f), [Is].EqualTo({"9300003", "9300004", "9300002", "9300001"}))
    End Sub
End Class
