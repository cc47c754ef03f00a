Imports BriraTo
Imports System.Reflection

''' <summary>The program's database routines on PostgreSQL through the OleDb stand-in.</summary>
<TestFixture>
Public Class DatabaseTests

    <SetUp>
    Public Sub CleanUp()
        Exec("Delete From P_ServiceAuthentication Where U_ID='DBT_USER'")
        Exec("Delete From P_EnvironmentSetup Where U_ID='DBT_USER'")
        Exec("Delete From P_LedgerTransaction Where LedgerID='DBT_LEDGER'")
        Exec("Delete From PS_PayBillEmpDetails Where EmpID Between 99101 And 99104")
    End Sub

    <Test>
    Public Sub CheckAuthenticationAllowsRefusesAndHasNoRow()
        Exec("Insert Into P_ServiceAuthentication (ServiceNo,U_ID,Allowed,AddNew,Mod,Del,Disp,Prn,PrnDupt) Values (9901,'DBT_USER','1','Y','Y','Y','Y','Y','Y'),(9902,'DBT_USER','0','Y','Y','Y','Y','Y','Y')")
        Assert.That(DatabaseLibrary.CheckAuthentication(9901, " DBT_USER "), [Is].True, "allowed")
        Assert.That(DatabaseLibrary.CheckAuthentication(9902, "DBT_USER"), [Is].False, "refused")
        Assert.That(DatabaseLibrary.CheckAuthentication(9903, "DBT_USER"), [Is].False, "no row")
    End Sub

    <Test>
    Public Sub IsExistStrValueFindsTheAdministrator()
        Assert.That(DatabaseLibrary.IsExistStrValue("P_User", "U_ID", " ADMIN "), [Is].True)
        Assert.That(DatabaseLibrary.IsExistStrValue("P_User", "U_ID", "DBT_NOBODY"), [Is].False)
    End Sub

    <Test>
    Public Sub SetEnvironmentInsertsThenUpdatesWhatGetEnvironmentReads()
        DatabaseLibrary.SetEnvironment("DBT_Field", "first", "DBT_USER")
        DatabaseLibrary.SetEnvironment("DBT_Field", "second", "DBT_USER")
        Assert.That(DatabaseLibrary.GetEnvironment("DBT_Field", "DBT_USER"), [Is].EqualTo("second"))
        Assert.That(DatabaseLibrary.GetEnvironment("DBT_Field"), [Is].Empty, "saved for that user only")
    End Sub

    <Test>
    Public Sub SetEnvironmentStoresTheSessionEncrypted()
        DatabaseLibrary.SetEnvironment("Trans_LT", "17", "DBT_USER")
        Dim stored As String = DatabaseLibrary.GetEnvironment("Trans_LT", "DBT_USER")
        Assert.That(stored, [Is].Not.EqualTo("17"))
        Assert.That(Trim(CommonLibrary.Decrypt_v1(stored)), [Is].EqualTo("17"))
    End Sub

    <Test>
    Public Sub ADateMadeByMakeDateConstForUpdtFindsItsDay()
        Exec("Insert Into P_LedgerTransaction (FinYearCode,TransNo,TransDate,TransType,LedgerID,Head_ID,AmountBank,AmountCash) Values (2026,990001,'2026-12-14','IN','DBT_LEDGER','DBT_HEAD',0,500)")
        Dim cond As String = "LedgerID='DBT_LEDGER' And TransDate="
        Assert.That(DatabaseLibrary.IsAnyRecord("P_LedgerTransaction", cond & CommonLibrary.MakeDateConstForUpdt(#12/14/2026#, CommonLibrary.G__DATABASE_ENV)), [Is].True)
        Assert.That(DatabaseLibrary.IsAnyRecord("P_LedgerTransaction", cond & CommonLibrary.MakeDateConstForUpdt(#12/15/2026#, CommonLibrary.G__DATABASE_ENV)), [Is].False)
    End Sub

    <Test>
    Public Sub MonthlyCashIncomeOfALedgerCountsThatMonthOnly()
        Exec("Insert Into P_LedgerTransaction (FinYearCode,TransNo,TransDate,TransType,LedgerID,Head_ID,AmountBank,AmountCash) Values " &
             "(2026,990001,'2026-12-14','IN','DBT_LEDGER','DBT_HEAD',0,500),(2026,990002,'2026-12-31 18:00','IN','DBT_LEDGER','DBT_HEAD',0,250),(2026,990003,'2027-01-01','IN','DBT_LEDGER','DBT_HEAD',0,100),(2026,990004,'2025-12-20','IN','DBT_LEDGER','DBT_HEAD',0,50)")
        Assert.That(DatabaseLibrary.GetTotalIncomeInCash("DBT_LEDGER", 12, 2026), [Is].EqualTo(750))
    End Sub

    <Test>
    Public Sub MonthWisePayReportListsTheEmployeesPaidFromTheFirstToTheLastMonth()
        Exec("Insert Into PS_PayBillEmpDetails (EmpID,P_Year,P_Mon) Values (99101,2025,12),(99102,2026,1),(99103,2026,3),(99104,2026,4)")
        ModuleLinkLibrary.ShowPayBillMonthWiseDetailReport()
        Application.DoEvents()
        Dim f As frmPayBillMonthWiseDetailReport = Nothing
        For Each o As Form In Application.OpenForms
            If TypeOf o Is frmPayBillMonthWiseDetailReport Then f = DirectCast(o, frmPayBillMonthWiseDetailReport)
        Next
        Try
            f.dtFrom.Value = #1/15/2026# : f.dtTo.Value = #3/10/2026#
            f.GetType().GetMethod("dtTo_LostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f.dtTo, EventArgs.Empty})
            Dim list = DirectCast(f.GetType().GetField("frmObjEmpList", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), frmEmployeeList)
            Dim ids As New List(Of Long)
            For Each r As DataGridViewRow In list.Grid.Rows
                If CLng(r.Cells(1).Value) >= 99101 And CLng(r.Cells(1).Value) <= 99104 Then ids.Add(CLng(r.Cells(1).Value))
            Next
            Assert.That(ids, [Is].EquivalentTo({99102L, 99103L}))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub ABackupRestoredUnderAnotherNameHoldsTheRowsOfTheBackup()
        Dim token As String = Guid.NewGuid().ToString("N")
        Exec("Insert Into P_EnvironmentSetup (U_ID,FieldDetail,FieldValue) Values ('DBT_USER','DBT_Backup',@p0)", token)
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "BriraTo.DatabaseTests")
        IO.Directory.CreateDirectory(folder)
        Dim backup As New frmBackupSQLServer
        backup.Show()
        backup.lblDatabaseFolder.Text = folder
        backup.txtBackupFile.Text = "DBT.BAK"
        Using m As New ModalAnswerer(DialogResult.OK)
            backup.CmdBackup.PerformClick()
            Assert.That(m.Seen(0), Does.Contain("Complete Backup Of Database."))
        End Using

        Dim restore As New frmRestoreToSQLServer
        restore.Show()
        restore.txtDatabaseName.Text = "DBT_Restored"
        restore.lblBackupFile.Text = IO.Path.Combine(folder, "DBT.BAK")
        restore.lblDatabaseFolder.Text = folder
        Using m As New ModalAnswerer(DialogResult.OK)
            restore.CmdRestore.PerformClick()
            Assert.That(m.Seen(0), Does.Contain("Complete Restoring Database."))
        End Using

        Dim main As String = DatabaseLibrary.ConString
        Try
            DatabaseLibrary.ConString = main.Replace("Initial Catalog=OfficeSys_v1", "Initial Catalog=DBT_Restored")
            Assert.That(DatabaseLibrary.GetEnvironment("DBT_Backup", "DBT_USER"), [Is].EqualTo(token))
        Finally
            DatabaseLibrary.ConString = main
        End Try
    End Sub
End Class
