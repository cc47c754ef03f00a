' Saves, modifies or deletes a fee receipt from this form, and runs the in-grid amount editor and
' page printing. SaveData checks permissions and field values, then asks for confirmation through
' ShowQuit. Inside one transaction it then numbers the receipt, removes any existing header,
' detail and cheque rows, and inserts fresh ones built from the form fields and grid columns 0, 1
' and 11. The grid editor lays TxtTemp over the current cell, writes each keystroke back into the
' grid and recalculates the total. The WantChange flag stops text that code itself sets from
' feeding back into the grid. PD_PrintPage chooses a challan or one of three receipt layouts for
' each printed page, and a newly added receipt is printed right after commit.
Imports SelvoRix.aniJtextBox.aniJtextBox
Imports System.Data.OleDb
Imports System.Drawing.Printing

Partial Public Class frmFeeReceipt
    Inherits System.Windows.Forms.Form

    Private Sub SaveData()
        ' Each permission check applies only to its own operation mode, and any flag other than
        ' "Y" stops the save before a connection is opened.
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

        Dim Cn As Object = New OleDbConnection
        Dim Cm As OleDbCommand
        Dim dblFeeAmt As Double
        Dim rs As OleDbDataReader
        Dim intGRowCntr As Integer
        Dim strPayType As String

        Cn.ConnectionString = ConString
        Cn.Open()

        ' Display mode saves nothing, so it leaves without a message once the connection has been
        ' opened and closed again.
        If byteOperation = GC__DISPLAY Then
            Cn.Close()
            Exit Sub
        End If

        If Trim(txtReceiptNumber.Text) = "" Then
            MsgBox("Receipt Number Should Not Be Blank.", MsgBoxStyle.Critical)
            txtReceiptNumber.Focus()
            Cn.Close()
            Exit Sub
        End If
        If Trim(txtBookNo.Text) = "" Then
            MsgBox("Book Number Should Not Be Blank.", MsgBoxStyle.Critical)
            txtBookNo.Focus()
            Cn.Close()
            Exit Sub
        End If
        ' The serial inside the book is required as well, because book and serial together
        ' identify the receipt within a financial year, as the clash check in the transaction
        ' shows.
        If Trim(txtVSrNo.Text) = "" Then
            MsgBox("Receipt Number Should Not Be Blank.", MsgBoxStyle.Critical)
            txtVSrNo.Focus()
            Cn.Close()
            Exit Sub
        End If
        If IsVDateIsCurFinYear(dtVoucherDate.Value) = False Then
            MsgBox("Receipt Date Should Be Within Current Financial Year.", MsgBoxStyle.Critical)
            dtVoucherDate.Focus()
            Cn.Close()
            Exit Sub
        End If
        If Trim(txtRegistrationNumber.Text) = "" Then
            MsgBox("Registration Number Should Not Be Blank.", MsgBoxStyle.Critical)
            txtRegistrationNumber.Focus()
            Cn.Close()
            Exit Sub
        End If
        If Trim(cmbInstallment.Text) = "" Then
            MsgBox("Installment Should Not Be Blank.", MsgBoxStyle.Critical)
            cmbInstallment.Focus()
            Cn.Close()
            Exit Sub
        End If
        If Trim(cmbToInstallment.Text) = "" Then
            MsgBox("Installment Should Not Be Blank.", MsgBoxStyle.Critical)
            cmbToInstallment.Focus()
            Cn.Close()
            Exit Sub
        End If
        ' Any non-cash mode needs a reference number, while a bank name is required for cheque and
        ' DD but not for online payments.
        If rdbCash.Checked = False Then
            If Trim(txtCheqNo.Text) = "" Then
                MsgBox("Cheq./DD/Online Reference Number Should Not Be Blank.", MsgBoxStyle.Critical)
                txtCheqNo.Focus()
                Cn.Close()
                Exit Sub
            End If
            If Trim(cmbBankName.Text) = "" And rdbOnline.Checked = False Then
                MsgBox("Bank Name Should Not Be Blank.", MsgBoxStyle.Critical)
                cmbBankName.Focus()
                Cn.Close()
                Exit Sub
            End If
        End If
        If (byteOperation = GC__ADDNEW Or byteOperation = GC__MODIFY) Then
            ' Val reads only a leading number, so text such as "abc" gives 0 and is rejected;
            ' delete mode skips this check.
            If Val(txtDepositingAmt.Text) <= 0 Then
                MsgBox("Receipt Amount Shoud Not Blank.", MsgBoxStyle.Critical)
                Cn.Close()
                Exit Sub
            End If
        End If

        ' If the cursor is still in the amount column, the cell is reformatted here so the last
        ' edit counts. WantChange is raised first so that TxtTemp_TextChanged ignores the
        ' resulting text change instead of writing it back and recalculating.
        If Grid.Col = 11 Then
            WantChange = True
            Grid.TextMatrix(Grid.Row, Grid.Col) = FormatNum(DeformatNum(Trim(Grid.TextMatrix(Grid.Row, 11))), 2)
            TxtTemp.Text = Grid.TextMatrix(Grid.Row, Grid.Col)
            WantChange = False
        End If

        ' With the challan box ticked, the form only produces a challan through GenerateChallan,
        ' and no voucher row is written.
        If Me.ChkGenChalan.Checked = True Then
            GenerateChallan()
            Cn.Close()
            Exit Sub
        End If

        If byteOperation = GC__ADDNEW Then
            'Check Fee Voucher Is Already Generated or not
            Cm = New OleDbCommand("Select BookNo,VSrNo From P_FeeVoucher Where V_Type=" & byteV_TYPE & " And Registration_No=? And V_Date >=" & MakeDateConstForDisp(dtVoucherDate.Value, G__DATABASE_ENV) & " And V_Date <=" & MakeDateConstForDisp(dtVoucherDate.Value, G__DATABASE_ENV) & " ", Cn)
            Cm.Parameters.Add(New OleDbParameter("@Registration_No", txtRegistrationNumber.Text))
            rs = Cm.ExecuteReader
            If rs.Read = True Then
                MsgBox("Fee Voucher Is Already Generated For Same Student Today With Book No " & rs.GetInt16(0) & " And Voucher Serial No " & rs.GetInt64(1) & ".", MsgBoxStyle.Critical)
                rs.Close()
                Cm = Nothing
                rs = Nothing
            End If
            If Not rs Is Nothing Then rs.Close()
            Cm = Nothing
            rs = Nothing
        End If

        ShowQuit(byteOperation)
        ' Everything below runs only when ShowQuit leaves MYQUIT at YES.
        If MYQUIT = YES Then
            ' After confirmation, any user whose type is not "A" may not save a voucher dated on
            ' or before the admin lock date.
            If dtVoucherDate.Value <= G__ADMIN_LOCK_DATE And Trim(G__CURRENT_UTYPE) <> "A" Then
                MsgBox("You Can't Set Voucher Date Before The Admin Lock Date. Meet administrator to unlock it.", MsgBoxStyle.Critical)
                dtVoucherDate.Focus()
                Cn.Close()
                Exit Sub
            ElseIf byteOperation = GC__ADDNEW Then
                For intGRowCntr = 1 To Grid.Rows - 1
                    dblFeeAmt = DeformatNum(Trim(Grid.TextMatrix(intGRowCntr, 11)))
                    ' For new receipts, a row with 0 in column 3, a non-blank amount and no "C" in
                    ' column 2 gets its amount added to column 4. For example, 500 in column 4
                    ' with column 11 deformatting to 1200 leaves 1700.
                    If Val(Grid.TextMatrix(intGRowCntr, 3)) = 0 And Not (Trim(Grid.TextMatrix(intGRowCntr, 11)) = "") And Not (Trim(Grid.TextMatrix(intGRowCntr, 2)) = "C") Then
                        Grid.TextMatrix(intGRowCntr, 4) = Val(Grid.TextMatrix(intGRowCntr, 4)) + dblFeeAmt
                    End If
                Next
            End If

            ' Modify mode reads the stored creation time before the old row is deleted, so the
            ' reinserted header keeps its original CreateTimeStamp while LastDateOfUpdation takes
            ' the current time.
            If byteOperation = GC__ADDNEW Then
                CreateTimeStamp = Now
            Else
                Cm = New OleDbCommand("Select CreateTimeStamp From P_FeeVoucher Where V_No=? And V_Type=" & byteV_TYPE & " ", Cn)
                Cm.Parameters.Add(New OleDbParameter("@V_No", txtReceiptNumber.Text))
                rs = Cm.ExecuteReader
                If rs.Read = True Then
                    CreateTimeStamp = rs.GetDateTime(0)
                End If
                rs.Close()
                Cm = Nothing
                rs = Nothing
            End If

            Dim Trn As OleDbTransaction
            ' All numbering, deletes and inserts below share this transaction, so a failure
            ' part-way leaves the earlier rows as they were.
            Trn = Cn.BeginTransaction

            Try

                ' TABLOCKX with HOLDLOCK takes an exclusive table lock held until commit or
                ' rollback, so two users saving at once cannot read the same maximum. An empty
                ' table gives NULL, whose ToString is empty, so numbering starts at 1; a maximum
                ' of 41 makes the new receipt 42. Modify mode reads the value but keeps the
                ' existing receipt number.
                Cm = New OleDbCommand("Select Max(V_No) From P_FeeVoucher WITH(TABLOCKX,HOLDLOCK) Where V_Type=" & byteV_TYPE & " ", Cn)
                Cm.Transaction = Trn

                If Cm.ExecuteScalar.ToString = "" Then
                    lngNewVNo = 0
                Else
                    lngNewVNo = Cm.ExecuteScalar
                End If

                If byteOperation = GC__ADDNEW Then
                    lngNewVNo = lngNewVNo + 1
                    txtReceiptNumber.Text = lngNewVNo
                    Cm = Nothing
                End If

                ' The typed book and serial are checked within the current financial year and
                ' voucher type. Only on a clash in add mode is the serial replaced by the book's
                ' highest serial plus one, so serial 15 already taken with a maximum of 20 becomes
                ' 21. In modify mode the serial stays as typed.
                Cm = New OleDbCommand("Select VSrNo From P_FeeVoucher WITH(TABLOCKX,HOLDLOCK) Where FinYearCode=" & G__CUR_FINYEARCODE & " And V_Type=" & byteV_TYPE & " And BookNo=? And VSrNo=?" & "", Cn)
                Cm.Parameters.Add(New OleDbParameter("@BookNo", txtBookNo.Text))
                Cm.Parameters.Add(New OleDbParameter("@VSrNo", txtVSrNo.Text))
                Cm.Transaction = Trn
                rs = Cm.ExecuteReader
                Dim blnFound As Boolean = rs.Read
                rs.Close()
                If blnFound = True Then
                    Cm = Nothing
                    Dim lVSerialNo As Long
                    Cm = New OleDbCommand("Select Max(VSrNo) From P_FeeVoucher WITH(TABLOCKX,HOLDLOCK) Where FinYearCode=" & G__CUR_FINYEARCODE & " And V_Type=" & byteV_TYPE & " And BookNo=?" & "", Cn)
                    Cm.Parameters.Add(New OleDbParameter("@BookNo", txtBookNo.Text))
                    Cm.Transaction = Trn

                    If Cm.ExecuteScalar.ToString = "" Then
                        lVSerialNo = 0
                    Else
                        lVSerialNo = Cm.ExecuteScalar
                    End If

                    If byteOperation = GC__ADDNEW Then
                        lVSerialNo = lVSerialNo + 1
                        txtVSrNo.Text = lVSerialNo
                        Cm = Nothing
                    End If
                End If
                Cm = Nothing
                rs = Nothing

                ' Only new receipts take the current user as owner; a modify reinserts with
                ' whatever strUserCode already holds.
                If byteOperation = GC__ADDNEW Then strUserCode = G__CURRENT_UID

                ' Modify is carried out as a delete followed by a reinsert of the header, detail
                ' and cheque rows, matched by receipt number and type. Because this runs inside
                ' the transaction, a failed reinsert also undoes the deletes.
                If byteOperation = GC__DELETE Or byteOperation = GC__MODIFY Then
                    'delete from p_FeeVoucher
                    Cm = New OleDbCommand("Delete From P_FeeVoucher Where V_No=? And V_Type=" & byteV_TYPE & " ", Cn)
                    Cm.Parameters.Add(New OleDbParameter("@V_No", txtReceiptNumber.Text))
                    Cm.Transaction = Trn
                    Cm.ExecuteNonQuery()
                    Cm = Nothing

                    'delete from p_FeeVoucherdetails
                    Cm = New OleDbCommand("Delete From P_FeeVoucherDetails Where V_No=? And V_Type=" & byteV_TYPE & " ", Cn)
                    Cm.Parameters.Add(New OleDbParameter("@V_No", txtReceiptNumber.Text))
                    Cm.Transaction = Trn
                    Cm.ExecuteNonQuery()
                    Cm = Nothing

                    'delete from p_chequeddinfo
                    Cm = New OleDbCommand("Delete From P_ChequeDDInfo Where VNo=? And VType=" & byteV_TYPE & " ", Cn)
                    Cm.Parameters.Add(New OleDbParameter("@VNo", txtReceiptNumber.Text))
                    Cm.Transaction = Trn
                    Cm.ExecuteNonQuery()
                    Cm = Nothing
                End If

                If byteOperation = GC__ADDNEW Or byteOperation = GC__MODIFY Then

                    'Insert into P_feevoucher
                    Cm = New OleDbCommand("Insert Into P_FeeVoucher " & _
                                    "(FinYearCode,BookNo,VSrNo,V_No,V_Type,V_Date,SessionCode,CourseCode,Part_Seq_No,Registration_No,Installment_No,Installment_NoTo,UserCode,LastDateOfUpdation,CreateTimeStamp,Flag,Narration) " & _
                                    "Values(" & G__CUR_FINYEARCODE & ",?,?,?," & byteV_TYPE & "," & MakeDateConstForUpdt(dtVoucherDate.Value, G__DATABASE_ENV) & "," & byteSessionCode & ",?," & bytePartSeqNo & ",?," & byteInstallmentNoFrom & "," & byteInstallmentNoTo & ",?," & MakeDateTimeConstForUpdt(Now, G__DATABASE_ENV) & "," & MakeDateTimeConstForUpdt(CreateTimeStamp, G__DATABASE_ENV) & ",'" & IIf(lblCancelVoucher.Visible = True, "C", "O") & "',?)", Cn)
                    ' OLE DB binds ? markers by position, not by name, so these Add calls must
                    ' stay in the same order as the markers in the statement. Flag is written as C
                    ' while the cancel label is visible, otherwise O.
                    Cm.Parameters.Add(New OleDbParameter("@BookNo", txtBookNo.Text))
                    Cm.Parameters.Add(New OleDbParameter("@VSrNo", txtVSrNo.Text))
                    Cm.Parameters.Add(New OleDbParameter("@V_No", txtReceiptNumber.Text))
                    Cm.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strCourseCode)))
                    Cm.Parameters.Add(New OleDbParameter("@Registration_No", txtRegistrationNumber.Text))
                    Cm.Parameters.Add(New OleDbParameter("@UserCode", Trim(strUserCode)))
                    Cm.Parameters.Add(New OleDbParameter("@Narration", Trim(Me.txtNarration.Text)))
                    Cm.Transaction = Trn
                    Cm.ExecuteNonQuery()
                    Cm = Nothing

                    Dim LastDateOfUpdation As Date
                    LastDateOfUpdation = Now
                    ' One detail row is written for each grid row from 1 onward, including rows
                    ' whose amount is 0, with sequence and fee head codes from columns 0 and 1.
                    For intGRowCntr = 1 To Grid.Rows - 1
                        dblFeeAmt = DeformatNum(Trim(Grid.TextMatrix(intGRowCntr, 11)))

                        ''insert into p_feevoucherdetails
                        Cm = New OleDbCommand("Insert Into P_FeeVoucherDetails(V_No,V_Type,Seq_No,FH_Code,Amt_Deposited) " & _
                                        "Values(?," & byteV_TYPE & ",?,?," & dblFeeAmt & " )", Cn)

                        Cm.Parameters.Add(New OleDbParameter("@V_No", txtReceiptNumber.Text))
                        Cm.Parameters.Add(New OleDbParameter("@Seq_No", Trim(Grid.TextMatrix(intGRowCntr, 0))))
                        Cm.Parameters.Add(New OleDbParameter("@FH_Code", Trim(Grid.TextMatrix(intGRowCntr, 1))))
                        Cm.Transaction = Trn
                        Cm.ExecuteNonQuery()
                        Cm = Nothing
                    Next

                    ' Cheque information is stored only for non-cash receipts, with PayType C for
                    ' cheque, D for DD and O for anything else, which covers online.
                    If rdbCash.Checked = False Then
                        If rdbCheque.Checked Then
                            strPayType = "C"
                        ElseIf rdbDD.Checked Then
                            strPayType = "D"
                        Else
                            strPayType = "O"
                        End If

                        Cm = New OleDbCommand("Insert Into P_ChequeDDInfo (VType,VNo,PayType,CheqDDNo,Dated,BankName,InFavorOf) Values(?,?,?,?,?,?,?)", Cn)

                        ' Binding is positional here too, so the order must match the column list
                        ' in the insert.
                        Cm.Parameters.Add(New OleDbParameter("@VType", byteV_TYPE))
                        Cm.Parameters.Add(New OleDbParameter("@VNo", txtReceiptNumber.Text))
                        Cm.Parameters.Add(New OleDbParameter("@PayType", Trim(strPayType)))
                        Cm.Parameters.Add(New OleDbParameter("@CheqDDNo", Trim(txtCheqNo.Text)))
                        Cm.Parameters.Add(New OleDbParameter("@Dated", dtDated.Text))
                        Cm.Parameters.Add(New OleDbParameter("@BankName", Trim(cmbBankName.Text)))
                        Cm.Parameters.Add(New OleDbParameter("@InFavorOf", Trim(cmbFavorof.Text)))
                        Cm.Transaction = Trn
                        Cm.ExecuteNonQuery()
                        Cm = Nothing
                    End If
                End If

                ' The connection is closed before printing, so a print failure reaches the Catch
                ' with the data already committed.
                Trn.Commit()
                Cn.Close()
                If byteOperation = GC__ADDNEW Then PrintVoucher()

            Catch ExpDB As Exception
                MsgBox(ExpDB.Message)
                ' A committed receipt (printing failed) has no connection left to roll back.
                If Not Trn.Connection Is Nothing Then
                    MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                    Trn.Rollback()
                End If
                Cn.Close()
            End Try

            ' The form closes and a blank add-new form opens, admission or receipt depending on
            ' G_LINK_FEEVOUCHER, whether or not the save succeeded.
            Me.Close()
            If G_LINK_FEEVOUCHER = True Then
                ShowAdmissionForm(GC__ADDNEW, 0)
            Else
                ShowFeeReceipt(GC__ADDNEW, 0, 0)
            End If
        Else
            ' When the confirmation is declined, a pending delete drops back to modify mode and
            ' the record stays open for editing.
            If byteOperation = GC__DELETE Then byteOperation = GC__MODIFY
            Cn.Close()
        End If
    End Sub


#Region "Grid Cell ScrollUp,ScrollDown"
    ''' <summary>
    ''' Row 0 is never selected, matching the save loops that start at row 1.
    ''' </summary>
    Private Sub MoveUp()
        If Grid.Row > 1 Then Grid.Row = Grid.Row - 1
    End Sub

    Private Sub MoveDown()
        If Grid.Row < Grid.Rows - 1 Then Grid.Row = Grid.Row + 1
    End Sub

    Private Sub SetText()
        ' Places the overlay textbox on the current cell by adding the cell's offset, scaled down
        ' by 15, to the grid's own position, and sizes its width the same way.
        TxtTemp.Top = Grid.Top + (Grid.CellTop / 15)
        TxtTemp.Left = Grid.Left + (Grid.CellLeft / 15)
        TxtTemp.Width = Grid.CellWidth / 15
        TxtTemp.Height = Grid.CellHeight
        TxtTemp.BringToFront()
    End Sub

    Private Sub Grid_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid.EnterCell
        If Grid.Col < 11 Then
            TxtTemp.ReadOnly = True
        Else
            TxtTemp.ReadOnly = False
        End If
        SetText()
        If Grid.Col <= 10 Then
            TxtTemp.TextAlign = HorizontalAlignment.Left
        Else
            TxtTemp.TextAlign = HorizontalAlignment.Right
        End If


        TxtTemp.Text = Grid.TextMatrix(Grid.Row, Grid.Col)
        ' This final assignment decides whether the cell can be edited. Rows marked C in column 2
        ' are locked entirely, and elsewhere only column 11 and beyond accepts typing.
        If Trim(Grid.TextMatrix(Grid.Row, 2)) = "C" Then
            TxtTemp.ReadOnly = True
        Else
            TxtTemp.ReadOnly = (Grid.Col < 11)
        End If
    End Sub

    Private Sub Grid_LeaveCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid.LeaveCell
        If Grid.Col = 11 Then
            ' Leaving the amount cell normalises its text through DeformatNum and FormatNum to 2
            ' decimals.
            Grid.TextMatrix(Grid.Row, Grid.Col) = FormatNum(DeformatNum(Trim(Grid.TextMatrix(Grid.Row, 11))), 2)
        End If
    End Sub

    Private Sub TxtTemp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTemp.TextChanged
        ' WantChange is raised by code that rewrites the textbox itself, so those changes neither
        ' reach the grid nor recompute the total.
        If WantChange = True Then Exit Sub
        Grid.TextMatrix(Grid.Row, Grid.Col) = TxtTemp.Text
        Call SetTotalAmount()
    End Sub

    Private Sub TxtTemp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTemp.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = Keys.Escape Then Exit Sub
        If Grid.Col = 11 And byteOperation <> GC__DISPLAY Then
            ' GetDigit filters the key as part of a signed decimal value in the amount column.
            ' Outside that column, or in display mode, keys pass through and the textbox's
            ' read-only state governs them.
            GetDigit(TxtTemp.Text, KeyAscii, Mode.SignedFloat)
        End If
        e.KeyChar = Chr(KeyAscii)
        ' A key code of 0 after filtering means the key was rejected, so marking it handled keeps
        ' it out of the textbox.
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub TxtTemp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTemp.KeyDown
        Dim KeyCode As Short = e.KeyCode
        ' The modifier keys sit in the bits above the low 16 of KeyData, so this integer division
        ' leaves them as a small number; Shift alone gives 1.
        Dim Shift As Short = e.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.Enter Then
            ' Enter on the last row saves the receipt; on any other row it moves down.
            If Grid.Row = Grid.Rows - 1 Then SaveData() Else MoveDown()
        ElseIf KeyCode = System.Windows.Forms.Keys.Up Then
            MoveUp()
        ElseIf KeyCode = System.Windows.Forms.Keys.Down Then
            MoveDown()
        End If
    End Sub

#End Region

    Private Sub txtOperation_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOperation.TextChanged
        If Trim(UCase(txtOperation.Text)) = "NEW" Then
            ' The print button appears only for an existing receipt, and NEW mode hides it.
            cmdPrint.Visible = False
        Else
            cmdPrint.Visible = True
        End If
    End Sub

    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        ' Challan printing takes priority over the receipt layouts whenever the challan box or
        ' IsPrintChallan is set.
        If Me.ChkGenChalan.Checked = True Or Me.IsPrintChallan = True Then
            PD_PrintChallan(sender, e, txtChallanNo.Text)
            Exit Sub
        End If
        ' prnMod 1 uses one layout, and 2 chooses between two by the FeeRecDupType setting.
        ' Anything other than "Top-Down", including the "**" fallback argument, selects
        ' PD_prnMod3. Any other prnMod value draws nothing from this handler.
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
