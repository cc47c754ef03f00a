' Lets the user pick ledger, head, user, transaction type and one text or amount criterion, then
' exports the matching ledger transactions into a new Excel workbook. Load fills the ledger and
' user combos, and choosing a ledger refills the head combo. cmdSend_Click builds SQL conditions
' with positional ? markers and adds OleDb parameters in the same order. For each row it also
' looks up cheque/DD details, using the voucher type stored in byteV_TYPE at load. Every combo
' uses the text "All" to mean no filter.
Imports System.Data.OleDb
Public Class frmLedgerQuery
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Export is allowed only when this object's Print property equals "Y"; cmdSend_Click checks it
    ''' before touching the database or Excel.
    ''' </summary>
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(1015)

    ''' <summary>
    ''' Set during Load and used only as the VType filter when fetching cheque/DD details for each
    ''' exported transaction.
    ''' </summary>
    Dim byteV_TYPE As Byte
    ''' <summary>
    ''' Reset to empty on each export, then built from fragments that each start with " And ", so it
    ''' can follow the date-range WHERE clause directly.
    ''' </summary>
    Dim strCond As String

    Private Sub frmLedgerQuery_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objDBCmd As OleDbCommand
        Dim objDBCon As Object = New OleDb.OleDbConnection
        Dim objDbRd As OleDb.OleDbDataReader

        objDBCon.ConnectionString = ConString
        objDBCon.Open()
        ' Makes the query window a child of the MDI parent form.
        Me.MdiParent = MDIParent1

        '''''''for new payment system
        byteV_TYPE = 201
        ''''''''''''''''''''''''''''

        'Fill LedgerID Description


        objDBCmd = New OleDb.OleDbCommand("Select LedgerID From P_Ledgers", objDBCon)
        objDbRd = objDBCmd.ExecuteReader
        ' "All" goes in first so it is both the default and the value cmdSend_Click treats as no
        ' ledger filter.
        cmbLedgerID.Items.Add("All")
        Do While objDbRd.Read()
            cmbLedgerID.Items.Add(Trim(objDbRd.GetString(0)))
        Loop
        cmbLedgerID.Text = "All"
        objDBCmd = Nothing
        objDbRd = Nothing


        ' Only active users are offered. Inactive users' transactions can still appear under
        ' "All".
        objDBCmd = New OleDb.OleDbCommand("Select U_ID From P_User Where Active='Y'", objDBCon)
        objDbRd = objDBCmd.ExecuteReader
        cmbUser.Items.Add("All")
        Do While objDbRd.Read()
            cmbUser.Items.Add(Trim(objDbRd.GetString(0)))
        Loop
        cmbUser.Text = "All"
        objDBCmd = Nothing
        objDbRd = Nothing

        cmbTransType.Text = "All"
        cmbTransFrom.Text = "All"
        objDBCon.Close()

    End Sub

    ''' <summary>
    ''' Escape closes the form and Enter is turned into Tab, so Enter moves focus between fields.
    ''' </summary>
    Private Sub frmLedgerQuery_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        If KeyAscii = Keys.Escape Then
            Call ExitPoint()
        ElseIf KeyAscii = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        ' A key is swallowed only when KeyAscii is zero; this handler never sets it to zero
        ' itself.
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' With "All", the head list shrinks to just "All". A specific ledger shows its description
    ''' with the account number in brackets, then reloads heads for that ledger.
    ''' </summary>
    Private Sub cmbLedgerID_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLedgerID.SelectedValueChanged
        If Trim(cmbLedgerID.Text) = "All" Then
            txtLedgerSesc.Text = ""
            cmbHeadID.Items.Clear()
            cmbHeadID.Items.Add("All")
            cmbHeadID.Text = "All"
        Else
            txtLedgerSesc.Text = Trim(GetLedgerDescToID(cmbLedgerID.Text)) & " (" & Trim(GetLedgerAccountNo(cmbLedgerID.Text)) & ")"
            FillTransHead(cmbLedgerID.Text)
        End If
    End Sub

    ''' <summary>
    ''' Looks up the description by head ID alone first. If that comes back blank it retries with
    ''' the ledger ID, the same fallback the export uses for column E.
    ''' </summary>
    Private Sub cmbHeadID_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbHeadID.SelectedValueChanged
        txtHeadDesc.Text = GetTH_DescToTH_ID(cmbHeadID.Text)
        If Trim(txtHeadDesc.Text) = "" Then
            txtHeadDesc.Text = GetTH_DescToTH_ID(cmbHeadID.Text, cmbLedgerID.Text)
        End If

    End Sub

    ''' <summary>
    ''' The head list is "All", then every active head, then heads marked IsPostInLedger for this
    ''' ledger. The first query ignores the ledger, and an ID found by both queries is listed twice.
    ''' </summary>
    Private Sub FillTransHead(ByVal LedgerID As String)
        Dim objDBCmd As OleDbCommand
        Dim objDBCon As Object = New OleDb.OleDbConnection
        Dim objDbRd As OleDb.OleDbDataReader

        objDBCon.ConnectionString = ConString
        objDBCon.Open()

        objDBCmd = New OleDb.OleDbCommand("Select TH_ID From P_TransactionHeads Where Active='Y'", objDBCon)
        objDbRd = objDBCmd.ExecuteReader
        cmbHeadID.Items.Clear()
        cmbHeadID.Items.Add("All")
        Do While objDbRd.Read()
            cmbHeadID.Items.Add(Trim(objDbRd.GetString(0)))
        Loop
        objDBCmd = Nothing
        objDbRd = Nothing

        objDBCmd = New OleDb.OleDbCommand("Select TH_ID From P_LedgerAutoDetails Where IsPostInLedger='Y' And LedgerID=?", objDBCon)
        ' OleDb binds ? markers by position, not by the parameter name given here.
        objDBCmd.Parameters.Add(New OleDbParameter("@LedgerID", LedgerID))


        ' Execute the command.
        objDbRd = objDBCmd.ExecuteReader()

        Do While objDbRd.Read()
            cmbHeadID.Items.Add(Trim(objDbRd.GetString(0)))
        Loop
        objDBCmd = Nothing
        objDbRd = Nothing
        cmbHeadID.Text = "All"
        objDBCon.Close()


    End Sub

    ''' <summary>
    ''' GetDigit decides, in unsigned-float mode, whether the key may go into the box; when KeyAscii
    ''' comes back as zero the keystroke is discarded.
    ''' </summary>
    Private Sub txtAmtFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAmtFrom.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        GetDigit(txtAmtFrom.Text, KeyAscii, Mode.UnsignedFloat)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same filtering as txtAmtFrom, so both range bounds accept only unsigned decimals.
    ''' </summary>
    Private Sub txtAmtTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAmtTo.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        GetDigit(txtAmtTo.Text, KeyAscii, Mode.UnsignedFloat)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        'Import data from Query tables to the Excel WorkSheet

        If Perm.Print <> "Y" Then
            ' Stops before any connection or Excel work when permission is missing.
            MsgBox("You are not authorised to print(show) ledger transactions.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' A blank amount box leaves its bound at 0. If both are blank on the Amount tab, only zero
        ' amounts match.
        Dim priAmtFrom As Double = 0
        Dim priAmtTo As Double = 0
        Dim objDBCmd, objDBCmd1 As OleDbCommand
        Dim objDBCon As Object = New OleDb.OleDbConnection
        Dim objDbRd, objDbRd1 As OleDb.OleDbDataReader
        ' Excel is started before the Try, so the Catch can quit it if anything fails while the
        ' sheet is being filled.
        Dim xlAp As New Excel.Application
        objDBCon.ConnectionString = ConString
        objDBCon.Open()

        ShowWaitWindow()
        Try
        xlAp.Caption = "Ledger Transactions"
        xlAp.Workbooks.Add()
        ' Rows 1 and 2 hold titles merged across B:O. Row 3 holds the column headers A to O,
        ' matching the fifteen columns filled per transaction.
        xlAp.Cells.Range("B1:O1").Merge()
        xlAp.Cells.Range("B1").Value = "Ledger Transactions"
        xlAp.Cells.Range("A1:O1").Font.Size = 16
        xlAp.Cells.Range("A1:O1").Font.Bold = True
        xlAp.Cells.Range("A1:O1").HorizontalAlignment = 3

        xlAp.Cells.Range("B2:O2").Merge()
        xlAp.Cells.Range("B2").Value = "Query Generated By Specify Criteria"
        xlAp.Cells.Range("A2:O2").Font.Size = 12
        xlAp.Cells.Range("A2:O2").Font.Bold = True
        xlAp.Cells.Range("A2:O2").HorizontalAlignment = 3
        xlAp.Cells.Range("A3:O3").Font.Bold = True

        xlAp.Cells.Range("A3").Value = "Trans.No."
        xlAp.Cells.Range("A3").ColumnWidth = 9

        xlAp.Cells.Range("B3").Value = "Trans.Date"
        xlAp.Cells.Range("B3").ColumnWidth = 11

        xlAp.Cells.Range("C3").Value = "Trans.Type"
        xlAp.Cells.Range("C3").ColumnWidth = 10

        xlAp.Cells.Range("D3").Value = "Ledger Description"
        xlAp.Cells.Range("D3").ColumnWidth = 20

        xlAp.Cells.Range("E3").Value = "Head Description"
        xlAp.Cells.Range("E3").ColumnWidth = 20

        xlAp.Cells.Range("F3").Value = "Amt.(Bank)"
        xlAp.Cells.Range("F3").ColumnWidth = 10

        xlAp.Cells.Range("G3").Value = "Amt.(Locker)"
        xlAp.Cells.Range("G3").ColumnWidth = 10

        xlAp.Cells.Range("H3").Value = "Narration"
        xlAp.Cells.Range("H3").ColumnWidth = 20

        xlAp.Cells.Range("I3").Value = "Bill description"
        xlAp.Cells.Range("I3").ColumnWidth = 15

        xlAp.Cells.Range("J3").Value = "UserID"
        xlAp.Cells.Range("J3").ColumnWidth = 8

        xlAp.Cells.Range("K3").Value = "Trans.Mode"
        xlAp.Cells.Range("K3").ColumnWidth = 10

        xlAp.Cells.Range("L3").Value = "Cheq./DD Date"
        xlAp.Cells.Range("L3").ColumnWidth = 13

        xlAp.Cells.Range("M3").Value = "Cheq./DD Number"
        xlAp.Cells.Range("M3").ColumnWidth = 15

        xlAp.Cells.Range("N3").Value = "Bank Name"
        xlAp.Cells.Range("N3").ColumnWidth = 20

        xlAp.Cells.Range("O3").Value = "In Favor of "
        xlAp.Cells.Range("O3").ColumnWidth = 15

        ' Order of ? markers: LedgerID, Head_ID, UserCode, then at most one of Narration or
        ' VoucherDescription. The parameters below must be added in exactly this order, or values
        ' bind to the wrong columns.
        strCond = ""
        If Trim(cmbLedgerID.Text) <> "All" Then
            strCond = strCond & " And LedgerID=? "
        End If

        If Trim(cmbHeadID.Text) <> "All" Then
            strCond = strCond & " And Head_ID=? "
        End If

        If Trim(cmbUser.Text) <> "All" Then
            strCond = strCond & " And UserCode=? "
        End If
        If Trim(cmbTransType.Text) <> "All" Then

            ' "Income" maps to TransType 'IN'. Any other non-"All" choice maps to 'OUT'.
            If Trim(cmbTransType.Text) = "Income" Then

                strCond = strCond & " And TransType='IN' "
            Else
                strCond = strCond & " And TransType='OUT' "
            End If
        End If
        ' Only the criterion on the currently selected tab is applied. Input left on the other
        ' tabs is ignored.
        If Trim(TabControl1.SelectedTab.Name) = "TabPage1" Then 'Narration
            If Trim(txtNarration.Text) <> "" Then
                ' CharIndex returns the 1-based position of the search text, so >0 means the
                ' narration contains it anywhere.
                strCond = strCond & " And CharIndex(?,Narration)>0 "
            End If
        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage2" Then 'Bill Description
            If Trim(txtBillDesc.Text) <> "" Then
                strCond = strCond & " And CharIndex(?,VoucherDescription)>0 "
            End If

        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage3" Then 'Amount
            ' Amount bounds are written into the SQL as literals, not parameters. With From blank,
            ' To "500" and source "All", a row matches when AmountBank or AmountCash is between 0
            ' and 500 inclusive.
            If Trim(txtAmtFrom.Text) <> "" Then
                priAmtFrom = Val(txtAmtFrom.Text)
            End If
            If Trim(txtAmtTo.Text) <> "" Then
                priAmtTo = Val(txtAmtTo.Text)
            End If
            If Trim(cmbTransFrom.Text) <> "All" Then
                If Trim(cmbTransFrom.Text) = "Bank" Then
                    strCond = strCond & " And AmountBank>=" & CType(priAmtFrom, String) & " And AmountBank<=" & CType(priAmtTo, String) & " "
                Else
                    strCond = strCond & " And AmountCash>=" & CType(priAmtFrom, String) & " And AmountCash<=" & CType(priAmtTo, String) & " "
                End If
            Else
                strCond = strCond & " And ((AmountBank>=" & CType(priAmtFrom, String) & " And AmountBank<=" & CType(priAmtTo, String) & ") Or (AmountCash>=" & CType(priAmtFrom, String) & " And AmountCash<=" & CType(priAmtTo, String) & ")) "
            End If

        End If

        ' Both date bounds are inclusive and rendered by MakeDateConstForDisp for the configured
        ' database environment; strCond is appended after them.
        objDBCmd = New OleDb.OleDbCommand("Select TransNo,TransDate,TransType,LedgerID,Head_ID,AmountBank,AmountCash,VoucherDescription,UserCode,Narration From P_LedgerTransaction Where TransDate >=" & MakeDateConstForDisp(dtFrom.Value, G__DATABASE_ENV) & " And TransDate <=" & MakeDateConstForDisp(dtTo.Value, G__DATABASE_ENV) & strCond, objDBCon)

        '''for setting @LedgerID''''''''''''''''''''''''''''
        If Trim(cmbLedgerID.Text) <> "All" Then
            objDBCmd.Parameters.Add(New OleDbParameter("@LedgerID", Trim(cmbLedgerID.Text)))
        End If

        '''for setting @Head_ID '''''''''''''''''''''''''''''
        If Trim(cmbHeadID.Text) <> "All" Then
            objDBCmd.Parameters.Add(New OleDbParameter("@Head_ID", Trim(cmbHeadID.Text)))
        End If

        '''for setting @User_ID''''''''''''''''''''''''''''''
        If Trim(cmbUser.Text) <> "All" Then
            objDBCmd.Parameters.Add(New OleDbParameter("@UserCode", Trim(cmbUser.Text)))
        End If

        If Trim(TabControl1.SelectedTab.Name) = "TabPage1" Then 'Narration
            If Trim(txtNarration.Text) <> "" Then
                objDBCmd.Parameters.Add(New OleDbParameter("@Narration", Trim(txtNarration.Text)))
            End If
        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage2" Then 'Bill Description
            If Trim(txtBillDesc.Text) <> "" Then
                objDBCmd.Parameters.Add(New OleDbParameter("@VoucherDescription", Trim(txtBillDesc.Text)))
            End If

        End If

        ' Execute the command.
        objDbRd = objDBCmd.ExecuteReader()
        ' Data starts on row 4, right under the header row.
        Dim intCount As Int64 = 4

        Dim strHead_ID As String
        While objDbRd.Read()
            xlAp.Cells.Range("A" & Trim(intCount)).Value = objDbRd.GetInt64(0)
            xlAp.Cells.Range("B" & Trim(intCount)).Value = Format(objDbRd.GetDateTime(1), "dd-MMM yy")
            xlAp.Cells.Range("C" & Trim(intCount)).Value = Trim(objDbRd.GetString(2))
            xlAp.Cells.Range("D" & Trim(intCount)).Value = Trim(GetLedgerDescToID(objDbRd.GetString(3))) & " (" & Trim(GetLedgerAccountNo(objDbRd.GetString(3))) & ")"
            ' Same two-step description lookup as cmbHeadID_SelectedValueChanged, using this row's
            ' head and ledger IDs.
            strHead_ID = GetTH_DescToTH_ID(objDbRd.GetString(4))
            If Trim(strHead_ID) = "" Then
                strHead_ID = GetTH_DescToTH_ID(objDbRd.GetString(4), objDbRd.GetString(3))
            End If
            xlAp.Cells.Range("E" & Trim(intCount)).Value = strHead_ID
            xlAp.Cells.Range("F" & Trim(intCount)).Value = objDbRd.GetDouble(5)
            xlAp.Cells.Range("G" & Trim(intCount)).Value = objDbRd.GetDouble(6)
            xlAp.Cells.Range("H" & Trim(intCount)).Value = Trim(objDbRd.GetString(9))
            xlAp.Cells.Range("I" & Trim(intCount)).Value = Trim(objDbRd.GetString(7))
            xlAp.Cells.Range("J" & Trim(intCount)).Value = Trim(objDbRd.GetString(8))

            ' Cheque/DD details are keyed by voucher type, the transaction number as VNo, and the
            ' financial year derived from the transaction date. Only the first matching row is
            ' used.
            objDBCmd1 = New OleDb.OleDbCommand("Select PayType,CheqDDNo,Dated,BankName,InFavorOf From P_ChequeDDInfo Where VType=" & CType(byteV_TYPE, String) & " And VNo=" & CType(objDbRd.GetInt64(0), String) & " And FinYearCode=" & CType(GetFinYearByDate(objDbRd.GetDateTime(1)), String) & " ", objDBCon)
            objDbRd1 = objDBCmd1.ExecuteReader
            If objDbRd1.Read() Then
                ' PayType "C" is shown as Cheque; any other value as D.D.
                If Trim(objDbRd1.GetString(0)) = "C" Then
                    xlAp.Cells.Range("K" & Trim(intCount)).Value = "Cheque"
                Else
                    xlAp.Cells.Range("K" & Trim(intCount)).Value = "D.D."
                End If
                xlAp.Cells.Range("L" & Trim(intCount)).Value = Format(objDbRd1.GetDateTime(2), "dd-MMM yy")
                xlAp.Cells.Range("M" & Trim(intCount)).Value = Trim(objDbRd1.GetString(1))
                xlAp.Cells.Range("N" & Trim(intCount)).Value = Trim(objDbRd1.GetString(3))
                xlAp.Cells.Range("O" & Trim(intCount)).Value = Trim(objDbRd1.GetString(4))
            Else
                ' A transaction with no cheque/DD row is labelled Cash and leaves columns L to O
                ' empty.
                xlAp.Cells.Range("K" & Trim(intCount)).Value = "Cash"
            End If
            ' The inner reader is closed each pass before the next transaction's lookup.
            objDbRd1.Close()
            objDBCmd1 = Nothing
            objDbRd1 = Nothing
            intCount += 1
        End While
        ' Borders and size 10 cover the header through the last data row. With no rows, intCount
        ' is still 4, so only row 3 is formatted.
        xlAp.Cells.Range("A3:O" & Trim(CStr(intCount - 1))).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
        xlAp.Cells.Range("A3:O" & Trim(CStr(intCount - 1))).Font.Size = 10

        ' The count is rows written: for 10 transactions intCount ends at 14, so F14 reads "Total
        ' Transactions : 10".
        xlAp.Cells.Range("F" & Trim(intCount)).Value = "Total Transactions : " & Trim(CStr(intCount - 4))
        xlAp.Cells.Range("F" & Trim(intCount)).Font.Bold = True
        xlAp.Cells.Range("F" & Trim(intCount)).Font.Size = 10

        objDBCmd = Nothing
        objDbRd = Nothing
        ' The workbook appears only after it is fully filled.
        xlAp.Visible = True
        Catch
            ' Alerts are turned off so Quit closes the unsaved workbook without a prompt; the
            ' original error is then rethrown to the caller.
            xlAp.DisplayAlerts = False
            xlAp.Quit()
            Throw
        Finally
        ' Runs on success and failure alike, closing the connection and removing the wait window
        ' shown before the Try.
        objDBCon.Close()

        HideWaitWindow()
        End Try

    End Sub

    ''' <summary>
    ''' Same exit path as pressing Escape.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Call ExitPoint()
    End Sub
End Class
