Imports BriraTo

''' <summary>The start behind the licence check (frmMenu.StartBehindLicence: connection, log-on,
''' environment, menu rights) and the confirmation frmQuit.</summary>
<TestFixture>
Public Class StartTests
    Private Const User As String = "STARTTEST"

    Private Shared Function LogOn(ByVal id As String, ByVal password As String) As Action(Of Form)
        Return Sub(f)
                   Dim l = DirectCast(f, frmLogin)
                   l.txtUserID.Text = id
                   l.txtPassword.Text = password
                   l.cmdOK.PerformClick()
               End Sub
    End Function

    ' Every menu item and toolbar button of the main window, at every depth.
    Private Shared Function AllItems() As List(Of ToolStripItem)
        Dim items As New List(Of ToolStripItem)
        Dim pending As New Queue(Of ToolStripItem)
        For Each i As ToolStripItem In Global.BriraTo.My.MyProject.Forms.MDIParent1.MainMenu.Items
            pending.Enqueue(i)
        Next
        For Each i As ToolStripItem In Global.BriraTo.My.MyProject.Forms.MDIParent1.TopStrip.Items
            pending.Enqueue(i)
        Next
        While pending.Count > 0
            Dim i = pending.Dequeue()
            items.Add(i)
            If TypeOf i Is ToolStripMenuItem Then
                For Each c As ToolStripItem In DirectCast(i, ToolStripMenuItem).DropDownItems
                    pending.Enqueue(c)
                Next
            End If
        End While
        Return items
    End Function

    Private Shared Function Start(ByVal logOnAnswers As Object()) As Boolean
        ' A fresh main window (the rights only ever disable items), and the connection closed as
        ' it is before the start.
        Global.BriraTo.My.MyProject.Forms.MDIParent1 = Nothing
        DatabaseLibrary.G__CONNECTION.Close()
        Using New ModalAnswerer(logOnAnswers)
            Return Global.BriraTo.My.MyProject.Forms.frmMenu.StartBehindLicence()
        End Using
    End Function

    <TearDown>
    Public Sub BackToAdmin()
        Exec("Delete From P_ServiceAuthentication Where U_ID In (@p0,@p1)", User, User & "2")
        Exec("Delete From P_User Where U_ID In (@p0,@p1)", User, User & "2")
        Global.BriraTo.My.MyProject.Forms.MDIParent1 = Nothing
        DatabaseSetUp.AsAdmin()
    End Sub

    <Test>
    Public Sub StartForAdminEnablesEveryMenuAndFillsTheLabels()
        G__CURRENT_UID = ""

        Assert.That(Start({LogOn("ADMIN", "admin")}), [Is].True)

        ' A new frmMenu: the old one went with the old main window, its MDI parent.
        Dim menu = Global.BriraTo.My.MyProject.Forms.frmMenu

        Assert.That(G__CURRENT_UID, [Is].EqualTo("ADMIN"))
        Assert.That(G__CURRENT_UTYPE, [Is].EqualTo("A"))
        Assert.That(DatabaseLibrary.IntactTool.GetCoockieEncripted("G__CURRENT_UID"), [Is].EqualTo("ADMIN"))
        ' Every declared item is created and placed in the menus or the toolbar, and enabled.
        Dim declared = GetType(MDIParent1).GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
            Count(Function(f) GetType(ToolStripItem).IsAssignableFrom(f.FieldType))
        Dim items = AllItems()
        Assert.That(items.Count, [Is].EqualTo(declared))
        Assert.That(items.Where(Function(i) Not i.Enabled).Select(Function(i) i.Name), [Is].Empty)
        Assert.That(Global.BriraTo.My.MyProject.Forms.MDIParent1.IsMdiContainer, [Is].True)
        Assert.That(menu.lblDate.Text, [Is].EqualTo("Today is:[" & Format(Today, "dd-MMM-yyyy") & "]"))
        Assert.That(menu.lblSession.Text, [Is].EqualTo("Academic Session : " & G__CUR_SESSIONDESC & " (" & G__CUR_SESSIONCODE & ")"))
        Assert.That(G__CUR_SESSIONDESC, [Is].Not.Empty)
        Assert.That(menu.lblFinYear.Text, [Is].EqualTo("Financial Year : " & GetFinYearByDate(Today) & "-" & Right(CStr(GetFinYearByDate(Today) + 1), 2)))
    End Sub

    <Test>
    Public Sub StartForAUserEnablesOnlyTheServicesAllowed()
        Exec("Insert Into P_User (U_ID,U_Name,U_Type,Password,Active) Values (@p0,'Start Test','O',@p1,'Y')", User, Encrypt_v1("pw7"))
        ' 110 admission form (menu and toolbar), 400 session.
        Exec("Insert Into P_ServiceAuthentication (ServiceNo,U_ID,Allowed) Values (110,@p0,'1'),(400,@p0,'1'),(410,@p0,'0')", User)

        Assert.That(Start({LogOn(User, "pw7")}), [Is].True)

        Assert.That(G__CURRENT_UNAME, [Is].EqualTo("Start Test"))
        Dim w = Global.BriraTo.My.MyProject.Forms.MDIParent1
        Assert.That(w.AdmissionFormToolStripMenuItem.Enabled And w.TSStudentProfile.Enabled And w.SessionToolStripMenuItem.Enabled, [Is].True)
        Assert.That(w.CourseToolStripMenuItem.Enabled Or w.FeeReceiptFnToolStripMenuItem.Enabled Or w.TSFeeReceipt.Enabled, [Is].False)
        Assert.That(w.AddNewUserToolStripMenuItem.Enabled Or w.AutheniticationToolStripMenuItem.Enabled, [Is].False)
    End Sub

    <Test>
    Public Sub RightsPickedForAUserWithNoStoredRowsAreTheDefaults()
        Exec("Insert Into P_User (U_ID,U_Name,U_Type,Password,Active) Values (@p0,'Start Test','O','','Y'),(@p1,'Start Test 2','O','','Y')", User, User & "2")
        ' Service 110 (admission form) is refused by default.
        Exec("Insert Into P_ServiceAuthentication (ServiceNo,U_ID,Allowed,AddNew,Mod,Del,Disp,Prn,PrnDupt) Values (110,@p0,'1','X','X','X','X','X','X')", User)
        Global.BriraTo.My.MyProject.Forms.MDIParent1.AutheniticationToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmServiceAuthentication)()
        f.cmbUser.SelectedItem = User
        f.cmbUser.SelectedItem = User & "2"
        Click(f.cmbSet)
        f.Close()
        Assert.That(DatabaseLibrary.CheckAuthentication(110, User & "2"), [Is].False, "saved as its default")
    End Sub

    <Test>
    Public Sub AWrongPasswordIsRefusedAndMayBeTriedAgain()
        Using m As New ModalAnswerer(LogOn("ADMIN", "wrong"), MsgBoxResult.Ok, LogOn("ADMIN", "admin"))
            G__CURRENT_UID = ""
            Assert.That(Global.BriraTo.My.MyProject.Forms.frmLogin.ShowDialog(), [Is].EqualTo(DialogResult.OK))
            Assert.That(m.Seen.Count, [Is].EqualTo(3))
            Assert.That(m.Seen(1), Does.Contain("Invalid user id or password"))
        End Using
        Assert.That(G__CURRENT_UID, [Is].EqualTo("ADMIN"))
    End Sub

    <Test>
    Public Sub ShowQuitAnsweredYesGoesAhead()
        G__OPERATION = 7
        Using m As New ModalAnswerer(DialogResult.Yes)
            ShowQuit(3)
            Assert.That(m.Seen(0), Does.Contain("Delete this record?"))
        End Using
        Assert.That(MYQUIT, [Is].EqualTo(1))
        Assert.That(G__OPERATION, [Is].EqualTo(7))
    End Sub

    <Test>
    Public Sub ShowQuitAnsweredNoHoldsBack()
        MYQUIT = YES
        Using m As New ModalAnswerer(DialogResult.No)
            ShowQuit(1)
            Assert.That(m.Seen(0), Does.Contain("Save this record?"))
        End Using
        Assert.That(MYQUIT, [Is].EqualTo(0))
    End Sub
End Class
