Imports BriraTo

' Paths of the program that go through the VB6 list boxes and the wait window's Windows calls.
<TestFixture>
Public Class StandInPathsTests
    <Test>
    Public Sub RestoreScreenTakesTheFolderPickedInItsFolderList()
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "brirato-restore-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(IO.Path.Combine(Folder, "Backups"))
        Try
            Global.BriraTo.My.MyProject.Forms.MDIParent1.RestoreDatabaseToolStripMenuItem.PerformClick()
            Dim f = Global.BriraTo.My.MyProject.Forms.frmRestoreToSQLServer
            Try
                f.Dir1.Path = IO.Path.Combine(Folder, "Backups")
                Assert.That(f.lblDatabaseFolder.Text, [Is].EqualTo(IO.Path.Combine(Folder, "Backups")))
                f.Dir1.Path = Folder
                Assert.That(f.lblDatabaseFolder.Text, [Is].EqualTo(Folder))
                Assert.That(f.Dir1.Items.Cast(Of Object).Last().ToString().Trim(), [Is].EqualTo("Backups"))
            Finally
                f.Close()
            End Try
        Finally
            IO.Directory.Delete(Folder, True)
        End Try
    End Sub

    <Test>
    Public Sub WaitWindowShowsAndHides()
        CommonLibrary.ShowWaitWindow()
        Assert.That(Global.BriraTo.My.MyProject.Forms.frmWaitWindow.Visible, [Is].True)
        CommonLibrary.HideWaitWindow()
        Assert.That(Application.OpenForms.OfType(Of frmWaitWindow)().Any(), [Is].False)
    End Sub

    ' The session the set-up saves is the cookie that LorviRex's OBREVEXEnvironment reads (through
    ' its own IntactTools object) as a plain session code.
    <Test>
    Public Sub SessionSavedBySetupIsTheCookieLorviRexReads()
        Dim Code As String = CStr(CommonLibrary.G__CUR_SESSIONCODE)
        DatabaseLibrary.SetEnvironment("Cur_Session", Code, "**", CommonLibrary.G__CUR_SESSIONDESC)
        Assert.That(New Global.IntactTools.IntactTools().GetCoockieEncripted("G__CUR_SESSIONCODE"), [Is].EqualTo(Code))
    End Sub

    ' "Connection to database server": the string typed in the data-link dialog is tried, then kept
    ' in ConnectionString.Txt beside the program, which the next start reads.
    <Test>
    Public Sub ConnectionToDatabaseServerKeepsTheStringThatOpens()
        KeepsTheTypedString(DatabaseLibrary.ConString & ";")
    End Sub

    ' A server given with its port ("localhost,5432") has a comma, which the saved file keeps.
    <Test>
    Public Sub ConnectionToDatabaseServerKeepsAServerWithItsPort()
        Dim Port As String = If(Environment.GetEnvironmentVariable("PGPORT"), "5432")
        Dim Typed As String = DatabaseLibrary.ConString.Replace("Data Source=localhost;", "Data Source=localhost," & Port & ";")
        Assert.That(Typed, Does.Contain("Data Source=localhost,"))
        KeepsTheTypedString(Typed)
    End Sub

    ''' <summary>Types the string in the data-link dialog and reads it back as the next start does.</summary>
    Private Shared Sub KeepsTheTypedString(ByVal Typed As String)
        Dim Original As String = DatabaseLibrary.ConString
        Dim TxtFile As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ConnectionString.Txt")
        Dim OriginalFile() As Byte = IO.File.ReadAllBytes(TxtFile)
        Dim TypeIt As Action(Of Form) = Sub(d)
                                            d.Controls("txtConnectionString").Text = Typed
                                            d.AcceptButton.PerformClick()
                                        End Sub
        Try
            Using m As New ModalAnswerer(TypeIt, MsgBoxResult.Ok, MsgBoxResult.Ok)
                Global.BriraTo.My.MyProject.Forms.MDIParent1.ConnectionToDatabaseToolStripMenuItem.PerformClick()
                Assert.That(m.Seen(1), Does.Contain("Connection Successful."))
            End Using
            DatabaseLibrary.ConString = ""
            Assert.That(DatabaseLibrary.SetConnectionString(), [Is].True)
            Assert.That(DatabaseLibrary.ConString, [Is].EqualTo(Typed))
        Finally
            DatabaseLibrary.ConString = Original
            IO.File.WriteAllBytes(TxtFile, OriginalFile)
        End Try
    End Sub

    <Test>
    Public Sub ConnectionToDatabaseServerCancelledFails()
        Using m As New ModalAnswerer(DialogResult.Cancel, MsgBoxResult.Ok, MsgBoxResult.Ok)
            Global.BriraTo.My.MyProject.Forms.MDIParent1.ConnectionToDatabaseToolStripMenuItem.PerformClick()
            Assert.That(m.Seen(1), Does.Contain("Connection Error..."))
            Assert.That(m.Seen(2), Does.Contain("Fail to make connection"))
        End Using
    End Sub
End Class
