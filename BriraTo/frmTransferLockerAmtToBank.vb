Imports System.Data.OleDb

''' <summary>
''' Records a ledger's amount moving between locker and bank on the date in dtDate, storing each
''' transfer in P_TransferLockerToLedger and, when Cash is not chosen, a matching cheque or draft
''' row in P_ChequeDDInfo. Load fills the ledger, bank and payee lists, and FillGrid then shows that
''' date's transfers. Choosing a ledger or transfer type calls PrintBal, which puts the available
''' balance into the amount box. Pressing 1 on a grid row loads it for editing. SaveData then adds,
''' replaces or deletes inside one database transaction and resets ByteOperation to add mode.
''' </summary>
Public Class frmTransferLockerAmtToBank
    ''' <summary>
    ''' Current mode: add after Load and after every SaveData that reaches the confirmation step,
    ''' modify after a grid row is loaded, and delete after Ctrl+D.
    ''' </summary>
    Public ByteOperation As Byte
    ''' <summary>
    ''' Voucher type written as VType on cheque rows, so rows in P_ChequeDDInfo can be matched to
    ''' transfer numbers when saving, deleting and reloading.
    ''' </summary>
    Dim byteV_TYPE As Byte
    ''' <summary>
    ''' Its AddNew, Modify and Delete flags are compared with "Y" in SaveData before any write is
    ''' attempted.
    ''' </summary>
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(1025)

    Private Sub frmTransferLockerAmtToBank_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dataReader As OleDbDataReader
        Dim cmd As OleDbCommand
        Dim mconn As New OleDbConnection
        mconn.ConnectionString = ConString
        mconn.Open()
        Me.MdiParent = MDIParent1
        byteV_TYPE = 202
        ByteOperation = GC__ADDNEW
        ' PrintBal and SaveData compare against this exact text; any other value is treated as
        ' Bank To Locker.
        Me.lstTransferType.Text = "Locker To Bank"
        cmd = New OleDbCommand("Select LedgerID From P_Ledgers", mconn)
        dataReader = cmd.ExecuteReader

        cmbLedgerID.Items.Clear()
        Do While dataReader.Read
            cmbLedgerID.Items.Add(Trim(dataReader.GetString(0)))
        Loop
        cmd = Nothing
        dataReader = Nothing

        ' Bank names and payees come from earlier cheque rows, distinct and sorted, so the combos
        ' offer previously used entries.
        cmd = New OleDbCommand("Select Distinct BankName From P_ChequeDDInfo Order By BankName", mconn)
        dataReader = cmd.ExecuteReader
        Do While dataReader.Read()
            cmbBankName.Items.Add(dataReader.GetString(0))
        Loop

        cmd = Nothing
        dataReader = Nothing

        cmd = New OleDbCommand("Select Distinct InFavorOf From P_ChequeDDInfo Order By InFavorOf", mconn)
        dataReader = cmd.ExecuteReader
        Do While dataReader.Read()
            cmbFavorof.Items.Add(dataReader.GetString(0))
        Loop

        cmd = Nothing
        dataReader = Nothing

        ' Setting the date can also raise dtDate_ValueChanged, which reloads the grid before the
        ' explicit FillGrid below.
        Me.dtDate.Value = G__CUR_DATE
        mconn.Close()
        Me.FillGrid()
    End Sub

    Private Sub frmTransferLockerAmtToBank_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Escape closes the form; Enter acts as Tab except in the amount box, where the key is
        ' left to that control.
        If KeyAscii = vbKeyEscape Then
            ExitPoint()
        ElseIf KeyAscii = vbKeyReturn And Not Me.ActiveControl.Name = txtAmount.Name Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmTransferLockerAmtToBank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim iKeyCode As Short = e.KeyCode
        ' KeyData holds the modifiers above the key code, so dividing by &H10000 leaves Shift=1,
        ' Ctrl=2, Alt=4; Ctrl+S gives &H20053 \ &H10000 = 2, so 2 means Ctrl with no other
        ' modifier.
        Dim iShift As Short = e.KeyData \ &H10000
        If iKeyCode = vbKeyS And iShift = 2 Then 'save
            SaveData()
        ElseIf iKeyCode = vbKeyD And iShift = 2 And ByteOperation <> GC__ADDNEW Then
            ByteOperation = GC__DELETE
            SaveData()
        End If
    End Sub

    Private Sub cmbLedgerID_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLedgerID.SelectedValueChanged
        Me.txtLedgerDesc.Text = GetLedgerDescToID(Me.cmbLedgerID.Text)
        PrintBal()
    End Sub

    ''' <summary>
    ''' The amount box is preset to the whole available balance as of the selected date, taken from
    ''' the cash helper for Locker To Bank and the bank helper otherwise.
    ''' </summary>
    Private Sub PrintBal()
        If Trim(lstTransferType.Text) = "Locker To Bank" Then
            txtAmount.Text = GetBallanceInCashAsOnOfLedger(cmbLedgerID.Text, dtDate.Value)
            Me.Label7.Text = "Amount In Locker"
        Else
            txtAmount.Text = GetBallanceInBankAsOnOfLedger(cmbLedgerID.Text, dtDate.Value)
            Me.Label7.Text = "Amount In Bank"
        End If
    End Sub

    Private Sub lstTransferType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTransferType.SelectedValueChanged
        ' With no ledger chosen there is nothing to look up, so the amount is cleared instead.
        If Trim(cmbLedgerID.Text) <> "" Then
            PrintBal()
        Else
            txtAmount.Text = ""
        End If
    End Sub

    Private Sub dtDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtDate.ValueChanged
        ' Only the grid is reloaded here; the amount box keeps its balance from the earlier date
        ' until the ledger or type changes.
        Call FillGrid()
    End Sub

    Private Sub txtAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAmount.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' GetDigit is given the key with Mode.UnsignedFloat; if KeyAscii is zero afterwards the
        ' key is marked handled and not typed.
        GetDigit(Me.txtAmount.Text, KeyAscii, Mode.UnsignedFloat)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub FillGrid()
        Dim dr As OleDbDataReader
        Dim cmd As OleDbCommand
        Dim mconn As New OleDbConnection
        mconn.ConnectionString = ConString
        mconn.Open()

        ' Lists only transfers on the picked date, with the date literal built by
        ' MakeDateConstForDisp for the current database environment.
        cmd = New OleDbCommand("Select TransDate,LedgerID,TransAmt,TransType,TransNo,Narration From P_TransferLockerToLedger Where TransDate = " _
        & MakeDateConstForDisp(Me.dtDate.Value, G__DATABASE_ENV) & " Order by LedgerID", mconn)
        dr = cmd.ExecuteReader

        Dim i As Integer = 1
        Grid.Clear()
        ' Columns 0 to 3 are zero width; column 3 holds the narration so Grid_KeyPressEvent can
        ' read it back, and columns 4 to 8 are visible.
        Grid.FormatString = "||||Trans.No.|<Ledger ID|<Ledger Description|<Amount|<Trans.Type"
        ' Starts with the header plus one blank row; each record fills row i and adds a row, and
        ' one spare row is removed after the loop. For example, three records take Rows from 2 to
        ' 5, then back to 4.
        Grid.Rows = 2
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 1100
        Grid.ColWidth(5) = 2000
        Grid.ColWidth(6) = 2000
        Grid.ColWidth(7) = 1500
        Grid.ColWidth(8) = 2000
        Do While dr.Read
            Grid.Col = 3
            Grid.Row = i
            Grid.Text = dr.GetString(5)
            Grid.Col = 4
            Grid.Row = i
            Grid.Text = dr.GetInt64(4)
            Grid.Col = 5
            Grid.Row = i
            Grid.Text = dr.GetString(1)
            Grid.Col = 6
            Grid.Row = i
            Grid.Text = GetLedgerDescToID(dr.GetString(1))
            Grid.Col = 7
            Grid.Row = i
            Grid.Text = dr.GetDouble(2)
            Grid.Col = 8
            Grid.Row = i
            ' Stored code LB is shown as Locker To Bank and any other code as Bank To Locker,
            ' matching the LB and BL written by SaveData.
            Grid.Text = IIf(Trim(dr.GetString(3)) = "LB", "Locker To Bank", "Bank To Locker")
            Grid.Rows = Grid.Rows + 1
            i = i + 1
        Loop
        Grid.Rows = Grid.Rows - 1
        ' When at least one transfer exists, the first data row is selected across all columns.
        If Grid.Rows > 1 Then
            Grid.Row = 1
            Grid.Col = 0
            Grid.ColSel = Grid.Cols - 1
        End If
        mconn.Close()
    End Sub

    Private Sub SaveData()
        ' Each mode is checked against its own permission flag, and nothing is opened or written
        ' when the flag is not "Y".
        If Perm.AddNew <> "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to tarnsfer amount from/to locker vs bank.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Modify <> "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to tarnsfer amount from/to locker vs bank.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Delete <> "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete tarnsfer amount from/to locker vs bank.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim BallanceAmt As Double
        Dim newTransNo As Long
        Dim cmd As OleDbCommand
        Dim mconn As New OleDbConnection
        Dim trans As OleDbTransaction
        mconn.ConnectionString = ConString
        mconn.Open()
        If Trim(cmbLedgerID.Text) = "" Then
            MsgBox("Ledger ID Should Not be Blank", MsgBoxStyle.Critical)
            cmbLedgerID.Focus()
            mconn.Close()
            Exit Sub
        End If
        If Trim(txtAmount.Text) = "" Then
            MsgBox("Amount Should Not be Blank", MsgBoxStyle.Critical)
            Me.txtAmount.Focus()
            mconn.Close()
            Exit Sub
        End If
        ' The entered amount is checked against the same balance PrintBal shows, in every mode; a
        ' balance of 500 with an amount of 600 is rejected.
        If Trim(lstTransferType.Text) = "Locker To Bank" Then
            BallanceAmt = GetBallanceInCashAsOnOfLedger(cmbLedgerID.Text, dtDate.Value)
        Else
            BallanceAmt = GetBallanceInBankAsOnOfLedger(cmbLedgerID.Text, dtDate.Value)
        End If
        If (Val(txtAmount.Text) > BallanceAmt) Then
            If Trim(lstTransferType.Text) = "Locker To Bank" Then
                MsgBox("Transfering amount should not more than available amount in locker of ledger " & cmbLedgerID.Text & " ", MsgBoxStyle.Critical)
            Else
                MsgBox("Transfering amount should not more than available amount in bank of ledger " & cmbLedgerID.Text & " ", MsgBoxStyle.Critical)
            End If
            Me.txtAmount.Focus()
            mconn.Close()
            Exit Sub
        End If
        ShowQuit(ByteOperation)
        ' The save continues only when MYQUIT equals YES after ShowQuit; otherwise the mode just
        ' returns to add.
        If MYQUIT = YES Then
            ' Dates on or before the admin lock date are refused unless the user type is "A".
            If (dtDate.Value <= G__ADMIN_LOCK_DATE) And (Trim(G__CURRENT_UTYPE) <> "A") Then
                MsgBox("You Can't Make Transaction Before The Admin Lock Date. Meet administrator to unlock it.", MsgBoxStyle.Critical)
                Me.dtDate.Focus()
                mconn.Close()
                Exit Sub
            End If
            trans = mconn.BeginTransaction
            Try
                ' The largest TransNo for the current financial year is read with
                ' TABLOCKX,HOLDLOCK inside the transaction, so the table lock lasts until commit
                ' and two saves cannot take the same number. An empty result gives 0, so the
                ' year's first transfer is 1; a maximum of 41 gives 42.
                cmd = New OleDbCommand("Select Max(TransNo) From P_TransferLockerToLedger WITH(TABLOCKX,HOLDLOCK) Where FinYearCode=" & G__CUR_FINYEARCODE & "", mconn)
                cmd.Transaction = trans
                If cmd.ExecuteScalar.ToString = "" Then
                    newTransNo = 0
                Else
                    newTransNo = cmd.ExecuteScalar()
                End If
                If ByteOperation = GC__ADDNEW Then
                    newTransNo = newTransNo + 1                                   'For New Record

                    Me.txtTransNo.Text = newTransNo
                    cmd = Nothing
                End If
                ' Modify works as delete then insert under the same TransNo and financial year,
                ' and the linked cheque row is removed too, so switching a transfer to Cash leaves
                ' no cheque row behind.
                If ByteOperation = GC__MODIFY Or ByteOperation = GC__DELETE Then
                    cmd = New OleDbCommand("Delete From P_TransferLockerToLedger Where TransNo=" & Val(txtTransNo.Text) & " And FinYearCode=" & G__CUR_FINYEARCODE & " ", mconn)
                    cmd.Parameters.Add(New OleDbParameter("@TransDate", dtDate.Text))
                    cmd.Parameters.Add(New OleDbParameter("@LedgerID", Trim(Me.cmbLedgerID.Text)))
                    cmd.Transaction = trans
                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                    cmd = New OleDbCommand("Delete From P_ChequeDDInfo Where FinYearCode=" & G__CUR_FINYEARCODE & " And VNo=" & Val(Me.txtTransNo.Text) & " And VType=" & byteV_TYPE & " ", mconn)
                    cmd.Transaction = trans
                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                End If
                If ByteOperation = GC__ADDNEW Or ByteOperation = GC__MODIFY Then
                    ' Type is stored as LB or BL; the amount falls back to 0 when blank.
                    cmd = New OleDbCommand("Insert Into P_TransferLockerToLedger (FinYearCode,TransNo,TransDate,LedgerID,TransAmt,TransType,Narration) Values(?,?,?,?,?,?,?)", mconn)
                    cmd.Parameters.Add(New OleDbParameter("@FinYearCode", G__CUR_FINYEARCODE))
                    cmd.Parameters.Add(New OleDbParameter("@TransNo", Trim(Me.txtTransNo.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@TransDate", dtDate.Text))
                    cmd.Parameters.Add(New OleDbParameter("@LedgerID", Trim(Me.cmbLedgerID.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@TransAmt", IIf(Trim(Me.txtAmount.Text) = "", 0, txtAmount.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@TransType", IIf(Trim(Me.lstTransferType.Text) = "Locker To Bank", "LB", "BL")))
                    cmd.Parameters.Add(New OleDbParameter("@Narration", Trim(Me.cmbNarration.Text)))
                    cmd.Transaction = trans
                    cmd.ExecuteNonQuery()
                    cmd = Nothing

                    ' A cheque row is written only when Cash is not selected, with PayType C for
                    ' cheque and D otherwise, and VNo equal to the transfer number.
                    If rdbCash.Checked = False Then
                        cmd = New OleDbCommand("Insert Into P_ChequeDDInfo (FinYearCode,VType,VNo,PayType,CheqDDNo,Dated,BankName,InFavorOf) Values(?,?,?,?,?,?,?,?)", mconn)
                        cmd.Parameters.Add(New OleDbParameter("@FinYearCode", G__CUR_FINYEARCODE))
                        cmd.Parameters.Add(New OleDbParameter("@VType", byteV_TYPE))
                        cmd.Parameters.Add(New OleDbParameter("@VNo", Val(txtTransNo.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@PayType", IIf(Me.rdbCheque.Checked = True, "C", "D")))
                        cmd.Parameters.Add(New OleDbParameter("@CheqDDNo", Trim(txtCheqNo.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@Dated", dtDated.Text))
                        cmd.Parameters.Add(New OleDbParameter("@BankName", Trim(cmbBankName.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@InFavorOf", Trim(cmbFavorof.Text)))
                        cmd.Transaction = trans
                        cmd.ExecuteNonQuery()
                        cmd = Nothing
                    End If
                End If
                ' All deletes and inserts commit together; any exception rolls every one of them
                ' back and shows the error.
                trans.Commit()
                mconn.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                trans.Rollback()
                mconn.Close()
            End Try
            ' The grid and balance are refreshed and the mode returns to add whether or not the
            ' transaction succeeded.
            FillGrid()
            PrintBal()
            ByteOperation = GC__ADDNEW
        Else
            mconn.Close()
            ByteOperation = GC__ADDNEW
        End If
    End Sub

    Private Sub cmbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExit.Click
        ExitPoint()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    Private Sub Grid_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid.KeyPressEvent
        Dim KeyAscii As Short = e.keyAscii
        ' Pressing 1 copies the selected row, including the hidden narration column, into the
        ' entry fields and switches to modify, so the next save replaces that transfer.
        If KeyAscii = vbKey1 Then
            ByteOperation = GC__MODIFY
            Me.cmbNarration.Text = Trim(Grid.TextMatrix(Grid.Row, 3))
            Me.txtTransNo.Text = Trim(Grid.TextMatrix(Grid.Row, 4))
            Me.cmbLedgerID.Text = Trim(Grid.TextMatrix(Grid.Row, 5))
            Me.txtLedgerDesc.Text = Trim(Grid.TextMatrix(Grid.Row, 6))
            Me.txtAmount.Text = Trim(Grid.TextMatrix(Grid.Row, 7))
            Me.lstTransferType.Text = Trim(Grid.TextMatrix(Grid.Row, 8))
            Call SetCheqDdDetails()
        End If
    End Sub

    Private Sub rdbCash_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbCash.CheckedChanged
        ' Cash needs no instrument details, so the cheque and draft fields are disabled; they are
        ' enabled for cheque or draft.
        If rdbCash.Checked = True Then
            lblCheqNo.Enabled = False
            lblDated.Enabled = False
            lblBank.Enabled = False
            dtDated.Enabled = False
            txtCheqNo.Enabled = False
            cmbBankName.Enabled = False
            cmbFavorof.Enabled = False
        Else
            lblCheqNo.Enabled = True
            lblDated.Enabled = True
            lblBank.Enabled = True
            dtDated.Enabled = True
            txtCheqNo.Enabled = True
            cmbBankName.Enabled = True
            cmbFavorof.Enabled = True
        End If
    End Sub

    Private Sub SetCheqDdDetails()
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim mconn As New OleDbConnection
        mconn.ConnectionString = ConString
        mconn.Open()
        ' Looks up the cheque row by voucher type, the loaded transfer number and the current
        ' financial year. A found row sets Cheque or DD and fills the details; otherwise Cash is
        ' selected and the fields are cleared.
        cmd = New OleDbCommand("Select PayType,CheqDDNo,Dated,BankName,InFavorOf From P_ChequeDDInfo Where VType=" & byteV_TYPE & " And VNo=" & Val(Me.txtTransNo.Text) & " And FinYearCode=" & G__CUR_FINYEARCODE & " ", mconn)
        dr = cmd.ExecuteReader()
        If dr.Read() = True Then
            If Trim(dr.GetString(0)) = "C" Then
                rdbCheque.Checked = True
            Else
                rdbDD.Checked = True
            End If
            Me.txtCheqNo.Text = dr.GetString(1)
            Me.dtDated.Value = dr.GetDateTime(2)
            Me.cmbBankName.Text = dr.GetString(3)
            Me.cmbFavorof.Text = dr.GetString(4)
        Else
            Me.rdbCash.Checked = True
            Me.txtCheqNo.Text = ""
            Me.cmbBankName.Text = ""
            Me.cmbFavorof.Text = ""
        End If
        cmd = Nothing
        dr = Nothing
        mconn.Close()
    End Sub
End Class
