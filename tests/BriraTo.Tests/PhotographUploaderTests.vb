Imports BriraTo

''' <summary>Photograph Uploader (Student Profile menu): the photographs of a part's students read from a
''' folder and kept in the photographs database (OfficeSysImage).</summary>
<TestFixture>
Public Class PhotographUploaderTests
    Private ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "BriraTo photographs")

    ''' <summary>Runs the SQL on the photographs database and gives its rows (two cells joined by "|").</summary>
    Private Shared Function Photographs(ByVal sql As String) As List(Of String)
        Dim found As New List(Of String)
        Using cn = TestDb.Connection()
            cn.ChangeDatabase(CStr(New System.Data.Common.DbConnectionStringBuilder With {.ConnectionString = DatabaseLibrary.OfficeSysImageConString}("Initial Catalog")))
            Using cmd As New Npgsql.NpgsqlCommand(sql, cn), rd = cmd.ExecuteReader()
                While rd.Read()
                    found.Add(rd.GetValue(0) & "|" & rd.GetValue(1))
                End While
            End Using
        End Using
        Return found
    End Function

    <SetUp>
    Public Sub MakeRows()
        CleanUp()
        TestDb.Exec("Insert Into P_Course (CourseCode,Course_Desc,Active) Values ('PUC','PU course','Y')")
        TestDb.Exec("Insert Into P_Course_Part (CourseCode,Part,Part_Seq_No) Values ('PUC','PUP1',1)")
        TestDb.Exec("Insert Into P_Student (Registration_No,Enrollment_No,StudentName,FatherName,CourseCode) Values (990003,'PU-3','PU Student','PU Father','PUC')")
        TestDb.Exec("Insert Into P_StudentInPart (Registration_No,Part_Seq_No,SessionCode) Values (990003,1,@p0)", CShort(G__CUR_SESSIONCODE))
        IO.Directory.CreateDirectory(Folder)
        Using b As New Drawing.Bitmap(4, 4)
            b.Save(IO.Path.Combine(Folder, "990003.JPG"), Drawing.Imaging.ImageFormat.Jpeg)
        End Using
    End Sub

    <TearDown>
    Public Sub CleanUp()
        Dim f = Opened(Of frmPhotographUploader)()
        If f IsNot Nothing Then f.Close()
        Application.DoEvents()
        Photographs("Delete From P_Photograph Where Registration_No=990003")
        TestDb.Exec("Delete From P_StudentInPart Where Registration_No=990003")
        TestDb.Exec("Delete From P_Student Where Registration_No=990003")
        TestDb.Exec("Delete From P_Course_Part Where CourseCode='PUC'")
        TestDb.Exec("Delete From P_Course Where CourseCode='PUC'")
    End Sub

    <Test>
    Public Sub StampPhotoUploadedAfterThePassportPhotoGoesToTheSameRow()
        Global.BriraTo.My.MyProject.Forms.MDIParent1.PhotographUploaderToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmPhotographUploader)()
        f.cmbCourseCode.SelectedItem = "PUC"
        f.cmbPart.SelectedItem = "PUP1"
        f.lblBackupFolder.Text = Folder & IO.Path.DirectorySeparatorChar
        f.cmbExtension.SelectedItem = "JPG"
        Click(f.cmdRetriveImage)
        Assert.That(f.DGrid(5, 0).Value, [Is].EqualTo("OK"))

        Using m As New ModalAnswerer(DialogResult.OK, DialogResult.OK)
            Click(f.cmdSave)
            f.rdbStampSize.Checked = True
            Click(f.cmdSave)
            Assert.That(m.Seen, Has.Count.EqualTo(2).And.All.Contains("1 photograpgs are uploaded successfully"))
        End Using
        Assert.That(Photographs("Select PassportPhoto Is Not Null, StampPhoto Is Not Null From P_Photograph Where Registration_No=990003"), [Is].EqualTo({"True|True"}))
    End Sub
End Class
