' Saves a fee receipt voucher from the form's fields and its fee grid, and runs the grid's
' in-place editing and the printing of each page. SaveData checks the permission for the current
' operation, validates the fields and asks for confirmation through ShowQuit. It then uses one
' transaction to assign the voucher and serial numbers, delete the old rows on modify or delete,
' and insert the header, a detail row for each grid line and a cheque, DD or online row. Grid
' editing uses a floating TxtTemp box placed over the current cell, whose text is copied back into
' the grid unless WantChange is set. PD_PrintPage chooses a challan or receipt layout for each
' page.
Option Strict Off
Option Explicit On
Partial Public Class frmFeeReceipt_Gen
	Inherits System.Windows.Forms.Form
	
	Private Sub SaveData()

        ' Each permission flag must equal "Y", and each one is checked only for its own operation,
        ' so a display operation passes all three checks.
        If Perm.AddNew <> "Y" And byteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new voucher.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Perm.Modify <> "Y" And byteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify voucher.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Perm.Delete <> "Y" And byteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete voucher.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' con is declared As Object, so with Option Strict Off its members, including
        ' BeginTransaction below, are bound late at run time.
        Dim con As Object = New OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim dblAmtDeposited As Double
        Dim Trans As OleDb.OleDbTransaction
        Dim i As Integer
        Dim strPayType As String
        Dim dr As OleDb.OleDbDataReader
        Dim LngTemp As Long
        Dim datCurrent As Date
        Dim strComman As String

        con.ConnectionString = ConString
        con.Open()

        ' Display mode returns before any validation, so nothing is written.
        If byteOperation = GC__DISPLAY Then con.Close() : Exit Sub

        If Trim(txtReceiptNumber.Text) = "" Then
            MsgBox("Receipt Number Should Not Be Blank.", MsgBoxStyle.Critical)
            txtReceiptNumber.Focus() : con.Close() : Exit Sub
        End If

        If Trim(txtBookNo.Text) = "" Then
            MsgBox("Book Number Should Not Be Blank.", MsgBoxStyle.Critical)
            txtBookNo.Focus() : con.Close() : Exit Sub
        End If

        If Trim(txtVSrNo.Text) = "" Then
            MsgBox("Receipt Number Should Not Be Blank.", MsgBoxStyle.Critical)
            txtVSrNo.Focus() : con.Close() : Exit Sub
        End If

        If IsVDateIsCurFinYear(dtVoucherDate.Value) = False Then
            MsgBox("Receipt Date Should Be Within Current Financial Year.", MsgBoxStyle.Critical)
            dtVoucherDate.Focus() : con.Close() : Exit Sub
        End If

        If Trim(txtRegistrationNumber.Text) = "" Then
            MsgBox("Registration Number Should Not Be Blank.", MsgBoxStyle.Critical)
            txtRegistrationNumber.Focus() : con.Close() : Exit Sub
        End If

        If Trim(cmbInstallment.Text) = "" Then
            MsgBox("Installment Should Not Be Blank.", MsgBoxStyle.Critical)
            cmbInstallment.Focus() : con.Close() : Exit Sub
        End If

        If Trim(cmbToInstallment.Text) = "" Then
            MsgBox("Installment Should Not Be Blank.", MsgBoxStyle.Critical)
            cmbToInstallment.Focus() : con.Close() : Exit Sub
        End If

        ' Any non-cash payment needs a reference number. A bank name is also required unless the
        ' online option is chosen, so cheque and DD need both.
        If rdbCash.Checked = False Then
            If Trim(txtCheqNo.Text) = "" Then
                MsgBox("Cheq./DD/Online Reference Number Should Not Be Blank.", MsgBoxStyle.Critical)
                txtCheqNo.Focus() : con.Close() : Exit Sub
            ElseIf Trim(cmbBankName.Text) = "" And rdbOnline.Checked = False Then
                MsgBox("Bank Name Should Not Be Blank.", MsgBoxStyle.Critical)
                cmbBankName.Focus() : con.Close() : Exit Sub
            End If
        End If

        ' Only add and modify need an amount. Val reads leading numeric text only, so a blank
        ' field, "0" or text that starts with a letter all give 0 and are refused.
        If byteOperation = GC__ADDNEW Or byteOperation = GC__MODIFY Then
            If Val(txtDepositingAmt.Text) <= 0 Then MsgBox("Receipt Amount Shoud Not Blank.", MsgBoxStyle.Critical) : con.Close() : Exit Sub
        End If

        ' If the cursor is still in the amount column, that cell is rounded to two decimals as
        ' Grid_LeaveCell would do. WantChange stops TxtTemp_TextChanged from copying the text back
        ' and recalculating while TxtTemp is updated.
        If Grid.Col = 11 Then
            WantChange = True
            Grid.TextMatrix(Grid.Row, Grid.Col) = FormatNum(DeformatNum(Trim(Grid.TextMatrix(Grid.Row, 11))), 2)
            TxtTemp.Text = Grid.TextMatrix(Grid.Row, Grid.Col)
            WantChange = False
        End If

        ' With the challan box ticked, GenerateChallan handles the whole action and no voucher is
        ' written by this method.
        If ChkGenChalan.Checked = True Then GenerateChallan() : con.Close() : Exit Sub

        If byteOperation = GC__ADDNEW Then
            ' Looks for a voucher of this type for the same registration number on the voucher
            ' date, using the same date constant as both the lower and upper bound. If one is
            ' found, its book number and serial number are shown.
            cmd = New OleDb.OleDbCommand("Select BookNo,VSrNo From P_FeeVoucher Where V_Type=" & byteV_TYPE & " And Registration_No=" & CLng(txtRegistrationNumber.Text) & " And V_Date >=" & MakeDateConstForDisp(dtVoucherDate.Value, G__DATABASE_ENV) & " And V_Date <=" & MakeDateConstForDisp(dtVoucherDate.Value, G__DATABASE_ENV) & " ", con)
            dr = cmd.ExecuteReader
            If dr.Read Then
                MsgBox("Fee Voucher Is Already Generated For Same Student Today With Book No " & dr.GetInt16(0) & " And Voucher Serial No " & dr.GetInt64(1) & ".", MsgBoxStyle.Critical)
                dr.Close() : cmd = Nothing : dr = Nothing
            End If
            ' dr is already Nothing when a record was found and closed above. Otherwise the reader
            ' is still open and is closed here.
            If Not dr Is Nothing Then dr.Close()
            cmd = Nothing : dr = Nothing
        End If

        ' Only MYQUIT = YES goes on to save. A declined delete puts the form back into modify mode.
        ShowQuit(byteOperation)
        If MYQUIT = YES Then

            ' A voucher dated on or before the admin lock date is refused unless the current user
            ' type is "A".
            If dtVoucherDate.Value <= G__ADMIN_LOCK_DATE And Trim(G__CURRENT_UTYPE) <> "A" Then
                MsgBox("You Can't Set Voucher Date Before The Admin Lock Date. Meet administrator to unlock it.", MsgBoxStyle.Critical) : dtVoucherDate.Focus() : con.Close() : Exit Sub
            End If

            ' For a new voucher, every row with 0 in column 3, a non-blank amount and no "C" flag
            ' in column 2 has its amount added to column 4. For example, 500 in column 4 with an
            ' amount of 200 becomes 700. This changes only the grid, because column 4 is not among
            ' the values inserted below.
            If byteOperation = GC__ADDNEW Then
                For i = 1 To Grid.Rows - 1
                    dblAmtDeposited = DeformatNum(Trim(Grid.TextMatrix(i, 11)))
                    If Val(Grid.TextMatrix(i, 3)) = 0 And Not Trim(Grid.TextMatrix(i, 11)) = "" And Not Trim(Grid.TextMatrix(i, 2)) = "C" Then
                        Grid.TextMatrix(i, 4) = Val(Grid.TextMatrix(i, 4)) + dblAmtDeposited
                    End If
                Next
            End If 'Of If byteOperation = GC__ADDNEW Then

            ' On modify and delete, the original creation time is read from the existing header
            ' before the old rows are deleted, and it is written again with the new header. If no
            ' row is found, CreateTimeStamp keeps its earlier value.
            If byteOperation = GC__ADDNEW Then
                CreateTimeStamp = Now
            Else
                cmd = New OleDb.OleDbCommand("Select CreateTimeStamp From P_FeeVoucher Where V_No=" & CLng(txtReceiptNumber.Text) & " And V_Type=" & byteV_TYPE & " ", con)
                dr = cmd.ExecuteReader
                If dr.Read Then CreateTimeStamp = dr.GetDateTime(0)
                dr.Close() : cmd = Nothing : dr = Nothing
            End If 'Of If byteOperation = GC__ADDNEW Then

            ' All steps from numbering to the payment row run in this transaction, so if any
            ' insert fails, the deletes before it are rolled back too.
            Trans = con.BeginTransaction()

            Try

                ' TABLOCKX with HOLDLOCK is a SQL Server hint that keeps an exclusive table lock
                ' until commit, so two saves at once cannot read the same maximum. When no voucher
                ' of this type exists yet, Max returns NULL, ToString gives "", and the first
                ' number becomes 1.
                cmd = New OleDb.OleDbCommand("Select Max(V_No) From P_FeeVoucher WITH(TABLOCKX,HOLDLOCK) Where V_Type=" & byteV_TYPE & " ", con)
                cmd.Transaction = Trans
                If cmd.ExecuteScalar.ToString = "" Then
                    lngNewVNo = 0
                Else
                    lngNewVNo = cmd.ExecuteScalar
                End If
                ' Only a new voucher gets a fresh number. It is written back into the receipt
                ' field because every later statement reads the number from there.
                If byteOperation = GC__ADDNEW Then
                    lngNewVNo = lngNewVNo + 1
                    txtReceiptNumber.Text = lngNewVNo
                    cmd = Nothing
                End If
                ' Checks whether the typed serial number is already used in this book, financial
                ' year and voucher type. On add, a used serial is replaced by the book's highest
                ' serial plus one, so a maximum of 57 gives 58. On modify or delete, the serial
                ' stays as typed.
                cmd = New OleDb.OleDbCommand("Select VSrNo From P_FeeVoucher WITH(TABLOCKX,HOLDLOCK) Where FinYearCode=" & G__CUR_FINYEARCODE & " And V_Type=" & byteV_TYPE & " And BookNo=" & CLng(txtBookNo.Text) & " And VSrNo=" & CLng(txtVSrNo.Text) & "", con)
                cmd.Transaction = Trans
                dr = cmd.ExecuteReader
                Dim blnVSrNoUsed As Boolean = dr.Read
                dr.Close()
                If blnVSrNoUsed Then
                    cmd = New OleDb.OleDbCommand("Select Max(VSrNo) From P_FeeVoucher WITH(TABLOCKX,HOLDLOCK) Where FinYearCode=" & G__CUR_FINYEARCODE & " And V_Type=" & byteV_TYPE & " And BookNo=" & CLng(txtBookNo.Text) & "", con)
                    cmd.Transaction = Trans
                    If cmd.ExecuteScalar.ToString = "" Then
                        LngTemp = 0
                    Else
                        LngTemp = cmd.ExecuteScalar
                    End If
                    If byteOperation = GC__ADDNEW Then
                        LngTemp = LngTemp + 1
                        txtVSrNo.Text = LngTemp
                        cmd = Nothing
                    End If
                End If
                cmd = Nothing : dr = Nothing

                ' The user code is set only on add. On modify, strUserCode keeps the value the
                ' form already holds.
                If byteOperation = GC__ADDNEW Then strUserCode = G__CURRENT_UID

                ' A modify is done as a delete followed by a fresh insert of the header, details
                ' and payment row under the same voucher number.
                If byteOperation = GC__DELETE Or byteOperation = GC__MODIFY Then
                    cmd = New OleDb.OleDbCommand("Delete From P_FeeVoucher Where V_No=" & CLng(txtReceiptNumber.Text) & " And V_Type=" & byteV_TYPE & " ", con)
                    cmd.Transaction = Trans
                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                    cmd = New OleDb.OleDbCommand("Delete From P_FeeVoucherDetails Where V_No=" & CLng(txtReceiptNumber.Text) & " And V_Type=" & byteV_TYPE & " ", con)
                    cmd.Transaction = Trans
                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                    cmd = New OleDb.OleDbCommand("Delete From P_ChequeDDInfo Where VNo=" & CLng(txtReceiptNumber.Text) & " And VType=" & byteV_TYPE & " ", con)
                    cmd.Transaction = Trans
                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                End If

                If byteOperation = GC__ADDNEW Or byteOperation = GC__MODIFY Then
                    ' Most values are joined into the SQL text, but course code, user code and
                    ' narration use "?" placeholders. OLE DB binds these by position, so the
                    ' Parameters.Add calls must stay in the same order as the placeholders. Flag
                    ' is "C" while the cancelled label is visible and "O" otherwise.
                    strComman = "Insert Into P_FeeVoucher (FinYearCode,BookNo,VSrNo,V_No,V_Type,V_Date,SessionCode,CourseCode,Part_Seq_No,Registration_No,Installment_No,Installment_NoTo,UserCode,LastDateOfUpdation,CreateTimeStamp,Flag,Narration) Values(" & G__CUR_FINYEARCODE & "," & CLng(txtBookNo.Text) & "," & CLng(txtVSrNo.Text) & "," & CLng(txtReceiptNumber.Text) & "," & byteV_TYPE & "," & MakeDateConstForUpdt(dtVoucherDate.Value, G__DATABASE_ENV) & "," & byteSessionCode & ",?," & bytePartSeqNo & "," & CLng(txtRegistrationNumber.Text) & "," & byteInstallmentNoFrom & "," & byteInstallmentNoTo & ",?," & MakeDateTimeConstForUpdt(Now, G__DATABASE_ENV) & "," & MakeDateTimeConstForUpdt(CreateTimeStamp, G__DATABASE_ENV) & ",'" & IIf(lblCancelVoucher.Visible = True, "C", "O") & "',?)"
                    cmd = New OleDb.OleDbCommand(strComman, con)
                    With cmd
                        .Parameters.Add(New System.Data.OleDb.OleDbParameter("@CourseCode", Trim(strCourseCode)))
                        .Parameters.Add(New System.Data.OleDb.OleDbParameter("@UserCode", Trim(strUserCode)))
                        .Parameters.Add(New System.Data.OleDb.OleDbParameter("@Narration", Trim(txtNarration.Text)))
                    End With
                    cmd.Transaction = Trans
                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                    datCurrent = Now

                    ' Each grid row from 1 onward becomes one detail row: Seq_No from column 0,
                    ' fee head code from column 1 and amount from column 11.
                    For i = 1 To Grid.Rows - 1
                        dblAmtDeposited = DeformatNum(Trim(Grid.TextMatrix(i, 11)))
                        strComman = "Insert Into P_FeeVoucherDetails(V_No,V_Type,Seq_No,FH_Code,Amt_Deposited) Values(" & CLng(txtReceiptNumber.Text) & "," & byteV_TYPE & "," & CLng(Trim(Grid.TextMatrix(i, 0))) & ",?," & dblAmtDeposited & " )"
                        cmd = New OleDb.OleDbCommand(strComman, con)
                        cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@FH_Code", Trim(Grid.TextMatrix(i, 1))))
                        cmd.Transaction = Trans
                        cmd.ExecuteNonQuery()
                        cmd = Nothing
                    Next

                    ' The payment type is "C" for cheque, "D" for DD and "O" for anything else.
                    ' All seven values are bound by position, in the order of the column list.
                    If rdbCash.Checked = False Then
                        If rdbCheque.Checked = True Then
                            strPayType = "C"
                        ElseIf rdbDD.Checked = True Then
                            strPayType = "D"
                        Else
                            strPayType = "O"
                        End If                        'Of If rdbCheq.Checked = True Then
                        cmd = New OleDb.OleDbCommand("Insert Into P_ChequeDDInfo (VType,VNo,PayType,CheqDDNo,Dated,BankName,InFavorOf) Values(?,?,?,?,?,?,?)", con)
                        With cmd
                            .Parameters.Add(New System.Data.OleDb.OleDbParameter("@VType", byteV_TYPE))
                            .Parameters.Add(New System.Data.OleDb.OleDbParameter("@VNo", txtReceiptNumber.Text))
                            .Parameters.Add(New System.Data.OleDb.OleDbParameter("@PayType", Trim(strPayType)))
                            .Parameters.Add(New System.Data.OleDb.OleDbParameter("@CheqDDNo", Trim(txtCheqNo.Text)))
                            .Parameters.Add(New System.Data.OleDb.OleDbParameter("@Dated", dtDated.Text))
                            .Parameters.Add(New System.Data.OleDb.OleDbParameter("@BankName", Trim(cmbBankName.Text)))
                            .Parameters.Add(New System.Data.OleDb.OleDbParameter("@InFavorOf", Trim(cmbFavorof.Text)))
                        End With
                        cmd.Transaction = Trans
                        cmd.ExecuteNonQuery()
                        cmd = Nothing
                    End If                        'Of If rdbCash.Checked = False Then

                End If                        'Of If byteOperation = GC__ADDNEW Or byteOperation = GC__MODIFY Then

                ' Printing happens only for a new voucher, and only after the commit.
                Trans.Commit()
                con.Close()
                If byteOperation = GC__ADDNEW Then PrintVoucher()

            Catch ex As Exception

                ' Trans.Connection becomes Nothing once the transaction has been committed or
                ' rolled back, so Rollback runs only while the transaction is still open.
                MsgBox(ex.Message)
                ' After a rollback the code still falls through, so the form closes and reopens as
                ' it does on success. A committed voucher (printing failed) is not rolled back.
                If Not Trans.Connection Is Nothing Then MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical) : Trans.Rollback()
                con.Close()

            End Try

            ' G_LINK_FEEVOUCHER decides whether the next blank form in add mode is the admission
            ' form or this receipt form.
            Call Me.Close()
            If G_LINK_FEEVOUCHER = True Then
                Call ShowAdmissionForm(GC__ADDNEW, 0)
            Else
                Call ShowFeeReceipt_Gen(GC__ADDNEW, 0, 0)
            End If
        Else
            If byteOperation = GC__DELETE Then byteOperation = GC__MODIFY
            con.Close()
        End If

    End Sub
	
	''' <summary>
	''' MoveUp stops at row 1, which keeps row 0 out of reach, and MoveDown stops at the last row.
	''' </summary>
	Private Sub MoveUp()
		If Grid.Row > 1 Then Grid.Row = Grid.Row - 1
	End Sub
	
	Private Sub MoveDown()
		If Grid.Row < Grid.Rows - 1 Then Grid.Row = Grid.Row + 1
	End Sub
	
	Private Sub SetText()
		' The grid reports the cell's top, left and width in twips, and dividing by 15 converts
		' them to pixels at 96 DPI. For example, a CellLeft of 1500 places the box 100 pixels from
		' the grid's left edge.
		TxtTemp.Top = Grid.Top + Grid.CellTop / 15
		TxtTemp.Left = Grid.Left + Grid.CellLeft / 15
		TxtTemp.Width = Grid.CellWidth / 15
		TxtTemp.Height = Grid.CellHeight
		TxtTemp.BringToFront()
	End Sub

    ''' <summary>
    ''' Moves the edit box over the newly entered cell and loads the cell's text into it. Columns up
    ''' to 10 are aligned left and the amount column is aligned right.
    ''' </summary>
    Private Sub Grid_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid.EnterCell
        ''setting cars onto textbox
        If Grid.Col < 11 Then TxtTemp.ReadOnly = True Else TxtTemp.ReadOnly = False

        SetText() 'calling the procedure to match the textbox with the actual cell
        If Grid.Col <= 10 Then
            TxtTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Else
            TxtTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        End If
        TxtTemp.Text = Grid.TextMatrix(Grid.Row, Grid.Col) 'set default existing value in text
        ' This runs last: rows flagged "C" are locked, and on other rows only the amount column
        ' is editable.
        If Trim(Grid.TextMatrix(Grid.Row, 2)) = "C" Then TxtTemp.ReadOnly = True Else TxtTemp.ReadOnly = (Grid.Col < 11)

    End Sub

    Private Sub Grid_LeaveCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid.LeaveCell
        ' On leaving the amount column, DeformatNum turns the cell text back into a number and
        ' FormatNum writes it again with two decimals.
        If Grid.Col = 11 Then Grid.TextMatrix(Grid.Row, Grid.Col) = FormatNum(DeformatNum(Trim(Grid.TextMatrix(Grid.Row, 11))), 2)
    End Sub

    ''' <summary>
    ''' Each change in the box is copied into the current cell, and SetTotalAmount then recalculates
    ''' the total. WantChange is set while code writes the box, which skips this step.
    ''' </summary>
    Private Sub TxtTemp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTemp.TextChanged
        If WantChange = False Then
            Grid.TextMatrix(Grid.Row, Grid.Col) = TxtTemp.Text 'set value of textbox to the grid
            SetTotalAmount()
        End If
    End Sub

    ''' <summary>
    ''' GetDigit filters keys only in the amount column and outside display mode. If KeyAscii comes
    ''' back as 0, the key is marked as handled and is not typed.
    ''' </summary>
    Private Sub TxtTemp_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTemp.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = Keys.Escape Then Exit Sub ' Esc
        If Grid.Col = 11 And byteOperation <> GC__DISPLAY Then Call GetDigit(TxtTemp.Text, KeyAscii, Mode.SignedFloat)

        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then e.Handled = True

    End Sub

    Private Sub TxtTemp_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTemp.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000
        ' Pressing Enter on the last row saves; on any other row it moves down.
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            If Grid.Row = Grid.Rows - 1 Then
                SaveData()
                Exit Sub
            End If
            MoveDown()
        ElseIf KeyCode = System.Windows.Forms.Keys.Up Then
            MoveUp()
        ElseIf KeyCode = System.Windows.Forms.Keys.Down Then
            MoveDown()
        End If
    End Sub

    Private Sub txtOperation_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOperation.TextChanged
        ' The print button is hidden while the operation text is "NEW", ignoring case and
        ' surrounding spaces.
        If Trim(UCase(txtOperation.Text)) = "NEW" Then
            cmdPrint.Visible = False
        Else
            cmdPrint.Visible = True
        End If
    End Sub
    Private Sub PD_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        ' The challan layout is used when the challan box is ticked or IsPrintChallan is set.
        ' Otherwise prnMod 1 uses the first layout, and prnMod 2 uses the FeeRecDupType setting:
        ' "Top-Down" selects PD_prnMod2 and any other value selects PD_prnMod3. Any other prnMod
        ' value draws nothing in this handler.
        If ChkGenChalan.Checked = True Or IsPrintChallan = True Then
            PD_PrintChallan(sender, e, txtChallanNo.Text)
            Exit Sub
        End If
        If prnMod = 1 Then
            PD_prnMod1(sender, e)
        ElseIf prnMod = 2 Then
            If Trim(GetEnvironment("FeeRecDupType", "**")) = "Top-Down" Then
                PD_prnMod2(sender, e)
            Else
                PD_prnMod3(sender, e)
            End If
        End If
    End Sub
End Class
