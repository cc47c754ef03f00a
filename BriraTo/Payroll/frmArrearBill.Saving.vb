' Saves the arrear bill on this form to the database in one OleDb transaction, driven by the
' shared byteOperation mode. It first checks permissions, the bill total and the inputs, asks for
' confirmation through ShowQuit, and applies the admin lock date to non-"A" users. For modify or
' delete it removes every row stored under the existing reference ID. For add or modify it then
' writes the bill head, copies of the format's settings, one detail row per employee and pay-head
' column, and the nonzero GPF, income tax, cash, EPF and distribution amounts read from Grid. It
' relies on form state set elsewhere: Perm, chkTotAmt, NewBillID, dblAmt, HDRROW and the iCol*
' column indexes.
Imports System.Data.OleDb
Partial Public Class frmArrearBill
    Inherits System.Windows.Forms.Form

#Region " Variable Declaration "
#End Region

    ''' <summary>
    ''' Runs from the save action in every mode. Modify is done as delete-then-insert under the same
    ''' ID, so both steps always share one transaction.
    ''' </summary>
    Private Sub SaveData()
        Dim dbcmd As OleDbCommand
        ' Not applies to the comparison, so any flag other than exactly "Y" blocks. Each check
        ' only applies when byteOperation is the matching mode.
        If Not Perm.AddNew = "Y" And byteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to generate Arrear Bill.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not Perm.Modify = "Y" And byteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify Arrear Bill.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not Perm.Delete = "Y" And byteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete Arrear Bill.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Runs before the display-mode exit, so a zero total shows this message even in display
        ' mode, and it also blocks delete.
        If chkTotAmt = 0 Then
            MsgBox("Total bill amount is zero. Click first on Show Arear Bill button", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Display mode ends here silently, after the permission and total checks.
        If byteOperation = GC__DISPLAY Then
            Exit Sub
        End If
        ' The connection opens before the field checks, so each early exit below must close it.
        Dim myConn As New OleDbConnection
        Dim i, r As Integer
        ' Generated in every mode. For modify and delete it is replaced at the reference-ID step
        ' below, so only add keeps this value.
        NewBillID = GetNewBillReferenceID()
        myConn.ConnectionString = ConString
        myConn.Open()
        ' A format ID is required only for a new bill. Modify keeps whatever the combo holds, and
        ' the setting copies below select by that text.
        If rbNewBill.Checked Then
            If Trim(cmbArrearFormatID.Text) = "" Then
                MsgBox("Arrear Format ID Should Not Be Blank.", MsgBoxStyle.Critical)
                cmbArrearFormatID.Focus()
                myConn.Close()
                Exit Sub
            End If
        End If
        ' Compares the full picker values, not only month and year. Only month and year are
        ' stored.
        If dtBillFrom.Value > dtBillTo.Value Then
            MsgBox("Invalid Months Range of Arrear Bill.", MsgBoxStyle.Critical)
            dtBillFrom.Focus()
            myConn.Close()
            Exit Sub
        End If
        If Trim(txtBillTitle.Text) = "" Then
            MsgBox("Bill Title Should Not Be Blank.", MsgBoxStyle.Critical)
            txtBillTitle.Focus()
            myConn.Close()
            Exit Sub
        End If
        ' Only MYQUIT = YES goes on to write. Any other answer falls to the Else branch at the end.
        ShowQuit(byteOperation)
        If MYQUIT = YES Then
            ' Users whose trimmed type is "A" skip the lock. For others, a post-on month at or
            ' before the lock month blocks the save. Example with a lock at month 6 of year Y:
            ' year Y-1 is blocked, Y/6 is blocked, Y/7 passes, and Y+1 fails the outer test and
            ' passes.
            If Not Trim(G__CURRENT_UTYPE) = "A" Then
                If dtPostOn.Value.Year <= G__ADMIN_LOCK_DATE.Year Then
                    If dtPostOn.Value.Year < G__ADMIN_LOCK_DATE.Year Or dtPostOn.Value.Month <= G__ADMIN_LOCK_DATE.Month Then
                        MsgBox("You Can't Generate Or Delete The Arear Bill Before The Admin Lock Date. Meet administrator to unlock it.", MsgBoxStyle.Critical)
                        ' This exit leaves byteOperation unchanged, unlike the unconfirmed branch
                        ' at the end.
                        myConn.Close()
                        Exit Sub
                    End If
                End If
            End If
            ' Every command below sets Transaction to this object. OleDb refuses to execute a
            ' command on a connection with a pending local transaction unless the command is
            ' enlisted in it.
            Dim trans As OleDbTransaction = myConn.BeginTransaction
            Try
                ' Clears every table keyed by the bill: the bill tables by ArrearBillID and the
                ' posted-amount tables by ReferenceID. A new table tied to the bill must be added
                ' here and in the insert block, or a modify would leave stale or duplicate rows.
                If byteOperation = GC__MODIFY Or byteOperation = GC__DELETE Then
                    dbcmd = New OleDbCommand("Delete From PS_ArrearBillHead Where ArrearBillID=?", myConn)
                    dbcmd.Parameters.Add(New OleDbParameter("@ArrearBillID", cmbReferenceID.Text))
                    dbcmd.Transaction = trans
                    dbcmd.ExecuteNonQuery()
                    dbcmd = Nothing

                    dbcmd = New OleDbCommand("Delete From PS_ArrearBillDetails Where ArrearBillID=?", myConn)
                    dbcmd.Parameters.Add(New OleDbParameter("@ArrearBillID", cmbReferenceID.Text))
                    dbcmd.Transaction = trans
                    dbcmd.ExecuteNonQuery()
                    dbcmd = Nothing

                    dbcmd = New OleDbCommand("Delete From PS_ArrearBillOldSetting Where ArrearBillID=?", myConn)
                    dbcmd.Parameters.Add(New OleDbParameter("@ArrearBillID", cmbReferenceID.Text))
                    dbcmd.Transaction = trans
                    dbcmd.ExecuteNonQuery()
                    dbcmd = Nothing

                    dbcmd = New OleDbCommand("Delete From PS_ArrearSettingOldHeads Where ArrearBillID=?", myConn)
                    dbcmd.Parameters.Add(New OleDbParameter("@ArrearBillID", cmbReferenceID.Text))
                    dbcmd.Transaction = trans
                    dbcmd.ExecuteNonQuery()
                    dbcmd = Nothing

                    dbcmd = New OleDbCommand("Delete From PS_ArrearBillBlankHeads Where ArrearBillID=?", myConn)
                    dbcmd.Parameters.Add(New OleDbParameter("@ArrearBillID", cmbReferenceID.Text))
                    dbcmd.Transaction = trans
                    dbcmd.ExecuteNonQuery()
                    dbcmd = Nothing

                    ' The posted-amount tables hold per-employee postings written from the grid
                    ' below. They are matched on ReferenceID, which holds the bill ID.
                    dbcmd = New OleDbCommand("Delete From PS_GPFPostedAmount Where ReferenceID=?", myConn)
                    dbcmd.Parameters.Add(New OleDbParameter("@ReferenceID", cmbReferenceID.Text))
                    dbcmd.Transaction = trans
                    dbcmd.ExecuteNonQuery()
                    dbcmd = Nothing

                    dbcmd = New OleDbCommand("Delete From PS_CashPostedAmount Where ReferenceID=?", myConn)
                    dbcmd.Parameters.Add(New OleDbParameter("@ReferenceID", cmbReferenceID.Text))
                    dbcmd.Transaction = trans
                    dbcmd.ExecuteNonQuery()
                    dbcmd = Nothing

                    dbcmd = New OleDbCommand("Delete From PS_IncomeTaxPostedAmt Where ReferenceID=?", myConn)
                    dbcmd.Parameters.Add(New OleDbParameter("@ReferenceID", cmbReferenceID.Text))
                    dbcmd.Transaction = trans
                    dbcmd.ExecuteNonQuery()
                    dbcmd = Nothing

                    dbcmd = New OleDbCommand("Delete From PS_DeductionPostedAmount Where ReferenceID=?", myConn)
                    dbcmd.Parameters.Add(New OleDbParameter("@ReferenceID", cmbReferenceID.Text))
                    dbcmd.Transaction = trans
                    dbcmd.ExecuteNonQuery()
                    dbcmd = Nothing

                    dbcmd = New OleDbCommand("Delete From PS_ArearRestDistField Where ArrearBillID=?", myConn)
                    dbcmd.Parameters.Add(New OleDbParameter("@ArrearBillID", cmbReferenceID.Text))
                    dbcmd.Transaction = trans
                    dbcmd.ExecuteNonQuery()
                    dbcmd = Nothing

                    ' Keeps the existing ID, so re-inserted rows for a modify reuse the bill's
                    ' reference and the ID generated earlier is discarded.
                    NewBillID = Trim(cmbReferenceID.Text)
                    ' Print setup rows go only on delete. A modify keeps them, because they are
                    ' keyed by the same ID that is reinserted.
                    If byteOperation = GC__DELETE Then
                        dbcmd = New OleDbCommand("Delete From P_PrintSetupEnvironment Where SetupFor=?", myConn)
                        dbcmd.Parameters.Add(New OleDbParameter("@SetupFor", cmbReferenceID.Text))
                        dbcmd.Transaction = trans
                        dbcmd.ExecuteNonQuery()
                        dbcmd = Nothing

                        dbcmd = New OleDbCommand("Delete From IntactPageSetupEnvironment Where SetupFor=?", myConn)
                        dbcmd.Parameters.Add(New OleDbParameter("@SetupFor", cmbReferenceID.Text))
                        dbcmd.Transaction = trans
                        dbcmd.ExecuteNonQuery()
                        dbcmd = Nothing
                    End If
                End If
                ' For modify, this runs right after the deletes in the same transaction, so the
                ' bill is rebuilt from the current form state.
                If byteOperation = GC__ADDNEW Or byteOperation = GC__MODIFY Then

                    ' Each date picker is stored as separate month and year values; the day part
                    ' is dropped. Seventeen placeholders map by position to the seventeen
                    ' parameters below, because OleDb ignores parameter names.
                    dbcmd = New OleDbCommand("Insert Into PS_ArrearBillHead (ArrearBillID,ArrearFormatID,BillFromMonth,BillFromYear,BillToMonth,BillToYear,BillTitle,GPFFromMonth,GPFFromYear,GPFToMonth,GPFToYear,PostedComments,PostOnMonth,PostOnYear,FootNote,DueAsPerMonth,DueAsPerYear) Values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", myConn)
                    dbcmd.Parameters.Add(New OleDbParameter("@ArrearBillID", Trim(NewBillID)))
                    dbcmd.Parameters.Add(New OleDbParameter("@ArrearFormatID", cmbArrearFormatID.Text))
                    dbcmd.Parameters.Add(New OleDbParameter("@BillFromMonth", dtBillFrom.Value.Month))
                    dbcmd.Parameters.Add(New OleDbParameter("@BillFromYear", dtBillFrom.Value.Year))
                    dbcmd.Parameters.Add(New OleDbParameter("@BillToMonth", dtBillTo.Value.Month))
                    dbcmd.Parameters.Add(New OleDbParameter("@BillToYear", dtBillTo.Value.Year))
                    dbcmd.Parameters.Add(New OleDbParameter("@BillTitle", txtBillTitle.Text))
                    dbcmd.Parameters.Add(New OleDbParameter("@GPFFromMonth", dtPostToGPFFrom.Value.Month))
                    dbcmd.Parameters.Add(New OleDbParameter("@GPFFromYear", dtPostToGPFFrom.Value.Year))
                    dbcmd.Parameters.Add(New OleDbParameter("@GPFToMonth", dtPostToGPFTo.Value.Month))
                    dbcmd.Parameters.Add(New OleDbParameter("@GPFToYear", dtPostToGPFTo.Value.Year))
                    dbcmd.Parameters.Add(New OleDbParameter("@PostedComments", Trim(txtPostingComments.Text)))
                    dbcmd.Parameters.Add(New OleDbParameter("@PostOnMonth", dtPostOn.Value.Month))
                    dbcmd.Parameters.Add(New OleDbParameter("@PostOnYear", dtPostOn.Value.Year))
                    dbcmd.Parameters.Add(New OleDbParameter("@FootNote", Trim(txtFootNote.Text)))
                    dbcmd.Parameters.Add(New OleDbParameter("@DueAsPerMonth", dtAsPerPay.Value.Month))
                    dbcmd.Parameters.Add(New OleDbParameter("@DueAsPerYear", dtAsPerPay.Value.Year))
                    dbcmd.Transaction = trans
                    dbcmd.ExecuteNonQuery()
                    dbcmd = Nothing

                    ' INSERT...SELECT copies the format's pay-head settings as they are at save
                    ' time into rows owned by this bill. If the format has no rows, nothing is
                    ' copied and no error is raised.
                    dbcmd = New OleDbCommand("Insert Into PS_ArrearBillOldSetting (ArrearBillID,PayHeadID,PH_Title,PH_SeqNo,IsPrintInPayBill,IsPrintHeadTotal,IsRoundOff,IsEffectedOnAttendance,ColumnWidth,PHHeadType,Expression,Due_Drawn) Select ?,PayHeadID,PH_Title,PH_SeqNo,IsPrintInPayBill,IsPrintHeadTotal,IsRoundOff,IsEffectedOnAttendance,ColumnWidth,PHHeadType,Expression,Due_Drawn From PS_ArrearBillSetting Where ArrearFormatID=?", myConn)
                    dbcmd.Parameters.Add(New OleDbParameter("@ArrearBillID", Trim(NewBillID)))
                    dbcmd.Parameters.Add(New OleDbParameter("@ArrearFormatID", cmbArrearFormatID.Text))
                    dbcmd.Transaction = trans
                    dbcmd.ExecuteNonQuery()
                    dbcmd = Nothing

                    ' Same copy for the format's head-level distribution settings.
                    dbcmd = New OleDbCommand("Insert Into PS_ArrearSettingOldHeads (ArrearBillID,ArrearBillTitle,NetAmtHeadID,DistIncomeTaxHID,DistGPFHID,DistCashHID,DistEduCess,DistTotTax,DistEPF) Select ?,ArrearBillTitle,NetAmtHeadID,DistIncomeTaxHID,DistGPFHID,DistCashHID,DistEduCess,DistTotTax,DistEPF From PS_ArrearSettingHead Where ArrearFormatID=?", myConn)
                    dbcmd.Parameters.Add(New OleDbParameter("@ArrearBillID", Trim(NewBillID)))
                    dbcmd.Parameters.Add(New OleDbParameter("@ArrearFormatID", cmbArrearFormatID.Text))
                    dbcmd.Transaction = trans
                    dbcmd.ExecuteNonQuery()
                    dbcmd = Nothing

                    ' Each grid row from FixedRows on is one employee. Column 4 holds the employee
                    ' ID and column 9 the sequence number. Rows 0 and 5 to 9 carry column data
                    ' (distribution head, due/drawn, total mark, month, year, head description).
                    ' The loop assumes FixedRows is past them. The last row, the totals, is not saved.
                    For r = Grid.FixedRows To (Grid.Rows - 2)
                        ' Columns marked "S__" or "SB_" in the HDRROW row, or "T" in row 6, are
                        ' not saved as details. Every other column gives one detail row per
                        ' employee, zero amounts included. Example: 3 employees and 10 such
                        ' columns give 30 inserts.
                        For i = Grid.FixedCols To Grid.Cols - 1
                            If Not Trim(Grid.TextMatrix(HDRROW, i)) = "S__" Then
                                If Not Trim(Grid.TextMatrix(HDRROW, i)) = "SB_" Then
                                    If Not Trim(Grid.TextMatrix(6, i)) = "T" Then
                                        ' Year and month come from the column's rows 8 and 7, not
                                        ' from the post-on date. So each detail row records the
                                        ' pay month the column represents.
                                        dbcmd = New OleDbCommand("Insert Into PS_ArrearBillDetails (ArrearBillID,Emp_ID,SeqNo,P_Year,P_Mon,PayHead,PayAmt,Due_Drawn) Values(?,?,?,?,?,?,?,?)", myConn)
                                        dbcmd.Parameters.Add(New OleDbParameter("@ArrearBillID", Trim(NewBillID)))
                                        dbcmd.Parameters.Add(New OleDbParameter("@Emp_ID", Trim(Grid.TextMatrix(r, 4))))
                                        dbcmd.Parameters.Add(New OleDbParameter("@SeqNo", Trim(Grid.TextMatrix(r, 9))))
                                        dbcmd.Parameters.Add(New OleDbParameter("@P_Year", Trim(Grid.TextMatrix(8, i))))
                                        dbcmd.Parameters.Add(New OleDbParameter("@P_Mon", Trim(Grid.TextMatrix(7, i))))
                                        dbcmd.Parameters.Add(New OleDbParameter("@PayHead", Trim(Grid.TextMatrix(0, i))))
                                        dbcmd.Parameters.Add(New OleDbParameter("@PayAmt", MSNum(Grid.TextMatrix(r, i))))
                                        dbcmd.Parameters.Add(New OleDbParameter("@Due_Drawn", Trim(Grid.TextMatrix(5, i))))
                                        dbcmd.Transaction = trans
                                        dbcmd.ExecuteNonQuery()
                                        dbcmd = Nothing
                                    End If
                                End If
                            End If
                        Next
                        ' dblAmt is a shared field reused for each posting below. Postings are
                        ' written only when nonzero and are dated by the post-on month and year.
                        dblAmt = MSNum(Grid.TextMatrix(r, iColGPF))
                        If Not dblAmt = 0 Then
                            dbcmd = New OleDbCommand("Insert Into PS_GPFPostedAmount (ReferenceID,EmpID,P_Year,P_Mon,Amount,Comments) Values(?,?,?,?,?,?)", myConn)
                            dbcmd.Parameters.Add(New OleDbParameter("@ReferenceID", Trim(NewBillID)))
                            dbcmd.Parameters.Add(New OleDbParameter("@EmpID", Trim(Grid.TextMatrix(r, 4))))
                            dbcmd.Parameters.Add(New OleDbParameter("@P_Year", dtPostOn.Value.Year))
                            dbcmd.Parameters.Add(New OleDbParameter("@P_Mon", dtPostOn.Value.Month))
                            dbcmd.Parameters.Add(New OleDbParameter("@PayAmt", dblAmt))
                            dbcmd.Parameters.Add(New OleDbParameter("@Comments", Trim(txtPostingComments.Text)))
                            dbcmd.Transaction = trans
                            dbcmd.ExecuteNonQuery()
                            dbcmd = Nothing
                        End If

                        ' The total-tax column goes to income tax postings for the same employee
                        ' and post-on period.
                        dblAmt = MSNum(Grid.TextMatrix(r, iColTotTax))
                        If Not dblAmt = 0 Then
                            dbcmd = New OleDbCommand("Insert Into PS_IncomeTaxPostedAmt (ReferenceID,EmpID,P_Year,P_Mon,Amount,Comments) Values(?,?,?,?,?,?)", myConn)
                            dbcmd.Parameters.Add(New OleDbParameter("@ReferenceID", Trim(NewBillID)))
                            dbcmd.Parameters.Add(New OleDbParameter("@EmpID", Trim(Grid.TextMatrix(r, 4))))
                            dbcmd.Parameters.Add(New OleDbParameter("@P_Year", dtPostOn.Value.Year))
                            dbcmd.Parameters.Add(New OleDbParameter("@P_Mon", dtPostOn.Value.Month))
                            dbcmd.Parameters.Add(New OleDbParameter("@PayAmt", dblAmt))
                            dbcmd.Parameters.Add(New OleDbParameter("@Comments", Trim(txtPostingComments.Text)))
                            dbcmd.Transaction = trans
                            dbcmd.ExecuteNonQuery()
                            dbcmd = Nothing
                        End If

                        ' The net-amount column goes to cash postings.
                        dblAmt = MSNum(Grid.TextMatrix(r, iColNetAmt))
                        If Not dblAmt = 0 Then
                            dbcmd = New OleDbCommand("Insert Into PS_CashPostedAmount (ReferenceID,EmpID,P_Year,P_Mon,Amount,Comments) Values(?,?,?,?,?,?)", myConn)
                            dbcmd.Parameters.Add(New OleDbParameter("@ReferenceID", Trim(NewBillID)))
                            dbcmd.Parameters.Add(New OleDbParameter("@EmpID", Trim(Grid.TextMatrix(r, 4))))
                            dbcmd.Parameters.Add(New OleDbParameter("@P_Year", dtPostOn.Value.Year))
                            dbcmd.Parameters.Add(New OleDbParameter("@P_Mon", dtPostOn.Value.Month))
                            dbcmd.Parameters.Add(New OleDbParameter("@PayAmt", dblAmt))
                            dbcmd.Parameters.Add(New OleDbParameter("@Comments", Trim(txtPostingComments.Text)))
                            dbcmd.Transaction = trans
                            dbcmd.ExecuteNonQuery()
                            dbcmd = Nothing
                        End If

                        ' Scans every column, but only the EPF column, marked "T" in row 6,
                        ' matches. So each employee gets at most one deduction row, described by
                        ' row 9 of that column.
                        For i = Grid.FixedCols To Grid.Cols - 1
                            If Trim(Grid.TextMatrix(6, i)) = "T" And i = iColEPF Then
                                dblAmt = MSNum(Grid.TextMatrix(r, i))
                                If Not dblAmt = 0 Then
                                    dbcmd = New OleDbCommand("Insert Into PS_DeductionPostedAmount (ReferenceID,EmpID,P_Year,P_Mon,HeadDesc,Amount,Comments) Values(?,?,?,?,?,?,?)", myConn)
                                    dbcmd.Parameters.Add(New OleDbParameter("@ReferenceID", Trim(NewBillID)))
                                    dbcmd.Parameters.Add(New OleDbParameter("@EmpID", Trim(Grid.TextMatrix(r, 4))))
                                    dbcmd.Parameters.Add(New OleDbParameter("@P_Year", dtPostOn.Value.Year))
                                    dbcmd.Parameters.Add(New OleDbParameter("@P_Mon", dtPostOn.Value.Month))
                                    dbcmd.Parameters.Add(New OleDbParameter("@HeadDesc", Trim(Grid.TextMatrix(9, i))))
                                    dbcmd.Parameters.Add(New OleDbParameter("@PayAmt", dblAmt))
                                    dbcmd.Parameters.Add(New OleDbParameter("@Comments", Trim(txtPostingComments.Text)))
                                    dbcmd.Transaction = trans
                                    dbcmd.ExecuteNonQuery()
                                    dbcmd = Nothing
                                End If
                            End If
                        Next

                        ' Up to three rows per employee, one each for the tax, education cess and
                        ' cash columns when marked "T" and nonzero. Each row stores that column's
                        ' row-0 head ID.
                        For i = Grid.FixedCols To Grid.Cols - 1
                            If Trim(Grid.TextMatrix(6, i)) = "T" And (i = iColTax Or i = iColEduCess Or i = iColCash) Then
                                dblAmt = MSNum(Grid.TextMatrix(r, i))
                                If Not dblAmt = 0 Then
                                    dbcmd = New OleDbCommand("Insert Into PS_ArearRestDistField (ArrearBillID,Emp_ID,DistHeadID,PayAmt) Values(?,?,?,?)", myConn)
                                    dbcmd.Parameters.Add(New OleDbParameter("@ArrearBillID", Trim(NewBillID)))
                                    dbcmd.Parameters.Add(New OleDbParameter("@EmpID", Trim(Grid.TextMatrix(r, 4))))
                                    dbcmd.Parameters.Add(New OleDbParameter("@DistHeadID", Trim(Grid.TextMatrix(0, i))))
                                    dbcmd.Parameters.Add(New OleDbParameter("@PayAmt", dblAmt))
                                    dbcmd.Transaction = trans
                                    dbcmd.ExecuteNonQuery()
                                    dbcmd = Nothing
                                End If
                            End If
                        Next
                    Next
                End If
                ' Nothing above is visible until this commit. A failure at any step, including the
                ' deletes, reaches the rollback.
                trans.Commit()
                myConn.Close()
            Catch em As Exception
                ' Shows the raw error and then a generic one. The rollback also undoes the
                ' deletes, so a failed modify leaves the earlier bill as it was.
                MsgBox(em.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                trans.Rollback()
                myConn.Close()
            End Try
            ' Reached after either commit or rollback, so the form closes and the pay bill form
            ' opens whether or not the save succeeded.
            Me.Close()
            ShowArrearPayBillForm()
        Else
            ' Any answer other than YES writes nothing. Delete mode falls back to modify, so the
            ' next SaveData call re-saves the bill instead of deleting it.
            myConn.Close()
            If byteOperation = GC__DELETE Then
                byteOperation = GC__MODIFY
            End If
        End If
    End Sub

End Class
