Imports BriraTo
Imports Npgsql

''' <summary>Formulas of fee-distribution columns, evaluated by SelvoRix (JClass.Evaluate): the
''' register's value of a head, and the formula check of the setting screen.</summary>
<TestFixture>
Public Class FormulaTests
    Private Const Col As String = "FTCOL"

    <SetUp>
    Public Sub CleanUp()
        Exec("Delete From P_FeeDistributionExp Where ColID=@p0", Col)
        Exec("Delete From P_LedgerAutoDetails Where LedgerID=@p0", Col)
    End Sub

    <TearDown>
    Public Sub CloseForms()
        Dim open As New List(Of Form)
        For Each f As Form In Application.OpenForms
            If TypeOf f Is frmFeeDistributionSetting Then open.Add(f)
        Next
        For Each f In open
            f.Close()
        Next
        Application.DoEvents()
        CleanUp()
    End Sub

    <Test>
    Public Sub HeadValueExpandsNestedFormulasAndRoundsAMarkedHead()
        ' FTTOT = (FTSUB + 10) * 2, and FTSUB = ((5 + 2.5) * 3) = 22.5 is a round-off head: 23.
        Const sql As String = "Insert Into P_FeeDistributionExp (ColID,TH_ID,TH_Narration,IsVisible,IsRoundOff,EffectedVoucherTypeCode,CourseCode,PartSeqNo,Expression) " &
                              "Values (@p0,@p1,'Formula test','Y',@p2,101,'All',0,@p3)"
        Exec(sql, Col, "FTTOT", "N", "(FTSUB+10)*2")
        Exec(sql, Col, "FTSUB", "Y", "((5+2.5)*3)")

        Assert.That(FeeDistInterpretorLib.GetTransHeadValueFD("FTTOT", Col, Today, Today), [Is].EqualTo(66.0))
    End Sub

    <Test>
    Public Sub HeadOfALedgerVoucherTypeAddsNothingToTheColumn()
        ' FTTOT = FTLT + 10, and FTLT's formula is taken under Ledger Transaction (201), a voucher
        ' type that no sum reads: it adds 0.
        Const sql As String = "Insert Into P_FeeDistributionExp (ColID,TH_ID,TH_Narration,IsVisible,IsRoundOff,EffectedVoucherTypeCode,CourseCode,PartSeqNo,Expression) " &
                              "Values (@p0,@p1,'Formula test','Y','N',@p2,'All',0,@p3)"
        Exec(sql, Col, "FTTOT", CShort(101), "FTLT+10")
        Exec(sql, Col, "FTLT", CShort(201), "FTFEE")

        Assert.That(FeeDistInterpretorLib.GetTransHeadValueFD("FTTOT", Col, Today, Today), [Is].EqualTo(10.0))
    End Sub

    <Test>
    Public Sub PostingHeadOfALedgerVoucherTypeAddsNothingToTheAmount()
        Const sql As String = "Insert Into P_LedgerAutoDetails (LedgerID,TH_ID,TH_Title,TransType,IsPostInLedger,IsRoundOff,EffectedVoucherTypeCode,CourseCode,PartSeqNo,Expression,Narration) " &
                              "Values (@p0,@p1,'Formula test','Dr','Y','N',@p2,'All',0,@p3,'-')"
        Exec(sql, Col, "FTTOT", CShort(101), "FTLT+10")
        Exec(sql, Col, "FTLT", CShort(201), "FTFEE")

        Using m As New ModalAnswerer()
            Assert.That(PostingInterpretorLib.GetTransHeadValue("FTTOT", Col, Today, Today), [Is].EqualTo(10.0))
            Assert.That(m.Seen, [Is].Empty)
        End Using
    End Sub

    <Test>
    Public Sub SettingScreenRefusesAMalformedFormula()
        Dim frm As New frmFeeDistributionSetting
        frm.Show()
        Application.DoEvents()
        Dim rows As Integer = frm.Grid.Rows
        frm.cmbTHID.Text = "FTNEW"
        frm.txtTHTitle.Text = "Formula test"
        frm.cmbVoucherType.Text = "Receipt Voucher"
        frm.txtExpression.Text = "(10+2)*"
        Using m As New ModalAnswerer(MsgBoxResult.Ok)
            Click(frm.cmdAdd)
            Assert.That(m.Seen, Has.Count.EqualTo(1))
            Assert.That(m.Seen(0), Does.Contain("Wrong Expression/Formula."))
        End Using
        Assert.That(frm.Grid.Rows, [Is].EqualTo(rows))

        frm.txtExpression.Text = "(10+2)*3"
        Using m As New ModalAnswerer()
            Click(frm.cmdAdd)
            Assert.That(m.Seen, [Is].Empty)
        End Using
        Assert.That(frm.Grid.Rows, [Is].EqualTo(rows + 1))
        Assert.That(frm.Grid.TextMatrix(rows - 1, 12), [Is].EqualTo("(10+2)*3"))
    End Sub
End Class
