Imports BriraTo

''' <summary>Ledger Creation and Ledger Transaction, opened from their menu items and saved
''' as a user saves them.</summary>
<TestFixture>
Public Class LedgerScreensTests
    <SetUp>
    Public Sub MakeRows()
        DatabaseSetUp.AsAdmin()
        CleanUp()
        TestDb.Exec("Insert Into P_TransactionHeads (TH_ID,TH_Desc,SeqNo,Active) Values ('LSTH','LS head',1,'Y')")
    End Sub

    <TearDown>
    Public Sub CleanUp()
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) TypeOf x Is frmLedgers OrElse TypeOf x Is frmLedgerTransaction).ToList()
            f.Dispose()
        Next
        TestDb.Exec("Delete From P_LedgerTransaction Where LedgerID='LST'")
        TestDb.Exec("Delete From P_LedgerAutoDetails Where LedgerID='LST'")
        TestDb.Exec("Delete From P_Ledgers Where LedgerID='LST'")
        TestDb.Exec("Delete From P_TransactionHeads Where TH_ID='LSTH'")
    End Sub

    <Test>
    Public Sub LedgerCreationSavesALedgerWhoseCashBalanceIsLeftBlank()
        Global.BriraTo.My.MyProject.Forms.MDIParent1.LedgerCreationToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmLedgers)()
        f.cmbLedgerID.Text = "LST"
        f.txtLedgerName.Text = "LS ledger"
        f.txtOpeningBalBank.Text = "100"
        Using m As New ModalAnswerer(DialogResult.Yes)
            Click(f.cmdSave)
        End Using
        Assert.That(TestDb.Value("Select OpeningBalBank + OpeningBalCash From P_Ledgers Where LedgerID='LST'"), [Is].EqualTo(100.0))
    End Sub

    <Test>
    Public Sub LedgerCreationRefusesAFormulaWithANameThatIsNoHead()
        Global.BriraTo.My.MyProject.Forms.MDIParent1.LedgerCreationToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmLedgers)()
        f.cmbTHID.Text = "LSA"
        f.txtTHTitle.Text = "LS head A"
        f.cmbVoucherType.SelectedItem = "Receipt Voucher"
        f.txtExpression.Text = "LSNOHEAD+10"
        Using m As New ModalAnswerer(MsgBoxResult.Ok, MsgBoxResult.Ok)
            Click(f.cmdAdd)
            Assert.That(m.Seen, Has.Some.Contains("Wrong Expression/Formula."))
        End Using
        Assert.That(f.Grid.TextMatrix(1, 5), [Is].Empty, "no head added to the grid")
    End Sub

    <Test>
    Public Sub LedgerTransactionInCashStoresNoBankAmountTypedBeforeTheSwitch()
        TestDb.Exec("Insert Into P_Ledgers (LedgerID,LedgerDesc,SeqNo,BankName,BankAcNo,OpeningBalBank,OpeningBalCash,BalAsOn) Values ('LST','LS ledger',1,'','',0,0,'2026-04-01')")
        Global.BriraTo.My.MyProject.Forms.MDIParent1.LedgerTransactionToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmLedgerTransaction)()
        f.cmbLedgerID.SelectedItem = "LST"
        f.cmbHeadID.SelectedItem = "LSTH"
        f.rdbCheque.Checked = True
        f.txtAmountBank.Text = "500"
        f.rdbCash.Checked = True
        f.txtAmountCash.Text = "200"
        Using m As New ModalAnswerer(DialogResult.Yes)
            Click(f.cmdSave)
        End Using
        Assert.That(TestDb.Value("Select AmountBank || '/' || AmountCash From P_LedgerTransaction Where LedgerID='LST'"), [Is].EqualTo("0/200"))
    End Sub

    <Test>
    Public Sub LedgerTransactionKeepsTheBankAmountOfAnEntryPostedByVouchers()
        TestDb.Exec("Insert Into P_Ledgers (LedgerID,LedgerDesc,SeqNo,BankName,BankAcNo,OpeningBalBank,OpeningBalCash,BalAsOn) Values ('LST','LS ledger',1,'','',0,0,'2026-04-01')")
        TestDb.Exec("Insert Into P_LedgerTransaction (FinYearCode,TransNo,TransDate,TransType,LedgerID,Head_ID,AmountBank,AmountCash,VoucherDescription,UserCode,Narration,IsAutoPosted) Values (@p0,990301,@p1,'IN','LST','LSTH',100,0,'','ADMIN','posted','Y')", CShort(G__CUR_FINYEARCODE), G__CUR_DATE.Date)
        Global.BriraTo.My.MyProject.Forms.MDIParent1.LedgerTransactionToolStripMenuItem.PerformClick()
        Dim f = Opened(Of frmLedgerTransaction)()
        f.txtTransNo.Text = "990301"
        Raise(f.txtTransNo, "LostFocus")
        Using m As New ModalAnswerer(DialogResult.Yes)
            Click(f.cmdSave)
        End Using
        Assert.That(TestDb.Value("Select AmountBank || '/' || AmountCash From P_LedgerTransaction Where LedgerID='LST'"), [Is].EqualTo("100/0"))
    End Sub
End Class
