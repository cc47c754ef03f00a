Imports BriraTo
Imports System.Reflection

''' <summary>Under Mono a pick in a drop-down list runs the screen's TextChanged handler
''' (Transport Charges), and Page Setting opens its dialog and keeps the choice (Show Ledgers).
''' A drop-down list cleared after a save is empty (Setting FH In Receipt), and Print
''' Report after Print Preview sends a job to the printer (Show Ledgers). Print Report
''' prints all the pages of a long ledger (Show Ledgers).</summary>
<TestFixture>
Public Class MonoListAndPageSetupTests
    <SetUp>
    Public Sub MakeRows()
        DatabaseSetUp.AsAdmin()
        CleanUp()
        TestDb.Exec("Insert Into P_FeeHeads (FH_Code,FH_Desc,FH_Type,Active) Values ('MLT','ML transport','F','Y')")
        TestDb.Exec("Insert Into P_FH_InVoucher (SessionCode,V_Type,FH_Code,Sequence_No,GroupTitle,GroupSeqNo) Values (@p0,101,'MLT',261,'G',1)", CShort(G__CUR_SESSIONCODE))
    End Sub

    <TearDown>
    Public Sub CleanUp()
        Dim open As New List(Of Form)
        For Each f As Form In Application.OpenForms
            If TypeOf f Is frmTransportPoint OrElse TypeOf f Is frmShowLedgers OrElse TypeOf f Is frmSettingHeadsInReceipt1 Then open.Add(f)
        Next
        For Each f In open
            f.Dispose()
        Next
        TestDb.Exec("Delete From P_EnvironmentSetup Where FieldDetail In ('Trans_V_Type','Trans_FH_Code')")
        TestDb.Exec("Delete From P_FH_InVoucher Where FH_Code In ('MLT','MLA')")
        TestDb.Exec("Delete From P_AmountInFH Where FH_Code='MLT'")
        TestDb.Exec("Delete From P_FeeHeads Where FH_Code In ('MLT','MLA')")
        TestDb.Exec("Delete From IntactPageSetupEnvironment Where SetupFor='ShowLedgers'")
        TestDb.Exec("Delete From P_LedgerTransaction Where LedgerID='COLL'")
        TestDb.Exec("Delete From P_TransportAllowance Where TransportPoint='ML Stop'")
        TestDb.Exec("Delete From P_TransportPoints Where TransportPoint='ML Stop'")
        TestDb.Exec("Delete From P_Ledgers Where LedgerID='COLL'")
        DatabaseSetUp.AsAdmin()
    End Sub

    <Test>
    Public Sub PickedVoucherTypeListsItsFeeHeadsOnTransportCharges()
        Global.BriraTo.My.MyProject.Forms.MDIParent1.TransportChargesToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmTransportPoint)()
        f.cmbVoucher.SelectedItem = "Fee Receipt"
        Assert.That(f.cmbFH.Items, Has.Member("ML transport"))

        f.cmbFH.SelectedItem = "ML transport"
        Click(f.cmdSet)
        Assert.That({GetEnvironment("Trans_V_Type"), GetEnvironment("Trans_FH_Code")}, [Is].EqualTo({"101", "MLT"}))
    End Sub

    <Test>
    Public Sub TransportChargesOpenWithTheFeeHeadsOfTheSavedVoucherType()
        G__TRANSPORT_V_TYPE = 101
        Global.BriraTo.My.MyProject.Forms.MDIParent1.TransportChargesToolStripMenuItem.PerformClick()
        Assert.That(Opened(Of frmTransportPoint)().cmbFH.Items, Has.Member("ML transport"))
    End Sub

    <Test>
    Public Sub ChargesOfAnAllottedPointAreModifiedAfterARefusedDelete()
        TestDb.Exec("Insert Into P_TransportPoints (TransportPoint,Charges,Activated) Values ('ML Stop',300,1)")
        TestDb.Exec("Insert Into P_TransportAllowance (Registration_No,SessionCode,Transport_ID,TransportPoint) Values (990002,@p0,'ML-1','ML Stop')", CShort(G__CUR_SESSIONCODE))
        Global.BriraTo.My.MyProject.Forms.MDIParent1.TransportChargesToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmTransportPoint)()
        f.txtTransportPoint.Text = "ML Stop"
        Raise(f.txtTransportPoint, "LostFocus")
        f.ActiveControl = f.txtAmount
        Dim keyDown = GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance)
        Using m As New ModalAnswerer(DialogResult.OK)
            keyDown.Invoke(f, {New KeyEventArgs(Keys.Control Or Keys.D)})
            Assert.That(m.Seen(0), Does.Contain("Deletion Ristricted"))
        End Using
        f.txtAmount.Text = "350"
        Using m As New ModalAnswerer(DialogResult.Yes)
            keyDown.Invoke(f, {New KeyEventArgs(Keys.Control Or Keys.S)})
        End Using
        Assert.That(TestDb.Value("Select Charges From P_TransportPoints Where TransportPoint='ML Stop'"), [Is].EqualTo(350))
    End Sub

    <Test>
    Public Sub PageSettingOnShowLedgersKeepsTheChoice()
        ' Each answer notes whether the dialog shows Landscape, ticks it and presses OK.
        Dim landscapeShown As New List(Of Boolean)
        Dim landscape As Action(Of Form) =
            Sub(d)
                For Each r As RadioButton In d.Controls.Find("radio_landscape", True)
                    landscapeShown.Add(r.Checked)
                    r.Checked = True
                Next
                d.AcceptButton.PerformClick()
            End Sub

        Global.BriraTo.My.MyProject.Forms.MDIParent1.ShowLedgersToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmShowLedgers)()
        Using m As New ModalAnswerer(landscape, landscape)
            Click(f.cmdPageSetting)
            Click(f.cmdPageSetting)
            Assert.That(m.Seen, Has.Count.EqualTo(2).And.All.StartsWith("Page Setup |"))
        End Using
        Assert.That(landscapeShown, [Is].EqualTo({False, True}), "the next Page Setting shows the choice")
        Assert.That(IsAnyRecord("IntactPageSetupEnvironment", "SetupFor='ShowLedgers' And Landscape=1"), [Is].True, "stored")
        Assert.That(f.PD.DefaultPageSettings.Landscape, [Is].True, "the document that the preview shows")
    End Sub

    <Test>
    Public Sub SettingFHInReceiptTakesASecondHeadForTheSameVoucherType()
        ' SetUp's row (Sequence_No 261) is beyond the Byte that the screen's grid reads.
        TestDb.Exec("Delete From P_FH_InVoucher Where FH_Code='MLT'")
        TestDb.Exec("Insert Into P_FeeHeads (FH_Code,FH_Desc,FH_Type,Active) Values ('MLA','ML library','F','Y')")
        Global.BriraTo.My.MyProject.Forms.MDIParent1.SettingFHInReceiptToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmSettingHeadsInReceipt1)()
        f.cmbVoucher.SelectedItem = "Fee Receipt"
        For Each head In {"MLT", "MLA"}
            ' The user leaves the code box (to the sequence number) before picking the next code.
            Raise(f.cmbFHCode, "LostFocus")
            f.cmbFHCode.SelectedItem = head
            f.txtSeqNo.Text = "1"
            f.cmbGrpTitle.Text = "G"
            f.txtGrpSeqNo.Text = "1"
            Using m As New ModalAnswerer(DialogResult.Yes)
                GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.txtGrpSeqNo, {New KeyPressEventArgs(ChrW(13))})
            End Using
        Next
        Assert.That(f.txtOperation.Text, [Is].EqualTo("NEW"))
        Assert.That(TestDb.Value("Select string_agg(FH_Code,',' Order By FH_Code) From P_FH_InVoucher Where V_Type=101 And SessionCode=@p0 And FH_Code In ('MLT','MLA')", CShort(G__CUR_SESSIONCODE)), [Is].EqualTo("MLA,MLT"))
    End Sub

    <Test>
    Public Sub SettingFHInReceiptSavesAChangeAfterARefusedDelete()
        TestDb.Exec("Update P_FH_InVoucher Set Sequence_No=5 Where FH_Code='MLT'")
        TestDb.Exec("Insert Into P_AmountInFH (SessionCode,V_Type,FH_Code,Amt_Charges) Values (@p0,101,'MLT',100)", CShort(G__CUR_SESSIONCODE))
        Global.BriraTo.My.MyProject.Forms.MDIParent1.SettingFHInReceiptToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmSettingHeadsInReceipt1)()
        f.cmbVoucher.SelectedItem = "Fee Receipt"
        f.cmbFHCode.SelectedItem = "MLT"
        Raise(f.cmbFHCode, "LostFocus")
        f.ActiveControl = f.txtSeqNo
        Dim keyDown = GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' Ctrl+D in the sequence number is refused (the head has amounts); the user then changes it and saves.
        Using m As New ModalAnswerer(DialogResult.OK)
            keyDown.Invoke(f, {New KeyEventArgs(Keys.Control Or Keys.D)})
        End Using
        f.txtSeqNo.Text = "7"
        Using m As New ModalAnswerer(DialogResult.Yes)
            keyDown.Invoke(f, {New KeyEventArgs(Keys.Control Or Keys.S)})
        End Using
        Assert.That(TestDb.Value("Select Sequence_No From P_FH_InVoucher Where FH_Code='MLT'"), [Is].EqualTo(7))
    End Sub

    ''' <summary>The number of the printer queue's last job.</summary>
    Private Shared Function LastJob() As Integer
        Dim lpstat = Process.Start(New ProcessStartInfo("lpstat", "-W all -o BriraToPrinter") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        LastJob = 0
        For Each job As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(lpstat.StandardOutput.ReadToEnd(), "BriraToPrinter-(\d+)")
            LastJob = Math.Max(LastJob, CInt(job.Groups(1).Value))
        Next
        lpstat.WaitForExit()
    End Function

    <Test>
    Public Sub PrintReportAfterPrintPreviewOnShowLedgersSendsAJob()
        TestDb.Exec("Insert Into P_Ledgers (LedgerID,LedgerDesc,SeqNo,BankName,BankAcNo,OpeningBalBank,OpeningBalCash,BalAsOn) Values ('COLL','College cash book',1,'','',0,1000,'2026-04-01')")
        TestDb.Exec("Insert Into P_LedgerTransaction (FinYearCode,TransNo,TransDate,TransType,LedgerID,Head_ID,AmountBank,AmountCash,VoucherDescription,Narration) Values " &
                    "(2026,990101,'2026-12-10','IN','COLL','MLT',0,500,'Fee','-'),(2026,990102,'2026-12-12','IN','COLL','MLT',0,300,'Fee','-')")
        Global.BriraTo.My.MyProject.Forms.MDIParent1.ShowLedgersToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmShowLedgers)()
        f.cmbLedgerID.SelectedItem = "COLL"
        f.dtFrom.Value = #12/10/2026#
        f.dtTo.Value = #12/12/2026#
        Dim before As Integer = LastJob()
        Using m As New ModalAnswerer(DialogResult.Cancel, DialogResult.OK)
            Click(f.cmdPrintPreview)
            Click(f.cmdPrintReport)
            Assert.That(m.Seen, Has.Count.EqualTo(2), "the preview and the print dialog")
        End Using
        Dim until As Date = Now.AddSeconds(10)
        Do While LastJob() = before AndAlso Now < until
            Threading.Thread.Sleep(200)
        Loop
        Assert.That(LastJob(), [Is].EqualTo(before + 1), "one job in the printer queue")
    End Sub

    <Test>
    Public Sub PrintReportOnShowLedgersPrintsAllThePagesThatThePreviewShows()
        TestDb.Exec("Insert Into P_Ledgers (LedgerID,LedgerDesc,SeqNo,BankName,BankAcNo,OpeningBalBank,OpeningBalCash,BalAsOn) Values ('COLL','College cash book',1,'','',0,1000,'2026-04-01')")
        Global.BriraTo.My.MyProject.Forms.MDIParent1.ShowLedgersToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmShowLedgers)()
        f.cmbLedgerID.SelectedItem = "COLL"
        f.dtFrom.Value = #10/1/2026#
        f.dtTo.Value = #12/14/2026#
        f.chkShowAll.Checked = True
        Dim pages As Integer = 0
        AddHandler f.PD.PrintPage, Sub(s, e) pages += 1
        Using m As New ModalAnswerer(DialogResult.Cancel)
            Click(f.cmdPrintPreview)
        End Using
        Dim previewed As Integer = pages
        pages = 0
        Using m As New ModalAnswerer(DialogResult.OK)
            Click(f.cmdPrintReport)
        End Using
        Assert.That(previewed, [Is].GreaterThan(1), "a report of several pages")
        Assert.That(pages, [Is].EqualTo(previewed), "All pages printed")
    End Sub
End Class
