' Saves the bonus bill shown on the form to the payroll database by deleting, inserting or
' replacing its rows inside one OleDb transaction. SaveData first checks the user's permission for
' the current byteOperation and validates the format and title fields. It then asks for
' confirmation through ShowQuit and, for users whose type is not "A", enforces the admin lock
' date. Modify and delete remove every row stored under the reference ID in cmbReferenceID.
' Add-new and modify then write the header, copied format settings, per-employee grid amounts and
' posted amounts under NewBillID, after which the form closes and ShowBonusPayBillForm is called.
Option Strict Off
Option Explicit On
Partial Public Class frmBonusBil
	Inherits System.Windows.Forms.Form
	
	'The below variables are for BONUS

    Private Sub SaveData()
        ' Each operation has its own permission flag, which must equal "Y". A refused user gets a
        ' message and leaves before any connection is opened or any row is touched.
        If Perm.AddNew <> "Y" And byteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to generate Bonus Bill.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Perm.Modify <> "Y" And byteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify Bonus Bill.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Perm.Delete <> "Y" And byteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete Bonus Bill.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Display mode only views a bill, so the method returns without opening a connection or
        ' writing anything.
        If byteOperation = GC__DISPLAY Then
            Exit Sub
        End If

        Dim DBCmd As OleDb.OleDbCommand
        Dim us As Integer
        Dim i As Integer
        ' The connection is typed Object, so it is used late-bound, which Option Strict Off
        ' permits. Calls such as Open and BeginTransaction are resolved at run time rather than
        ' checked when compiling.
        Dim DBCon As Object = New OleDb.OleDbConnection
        Dim T As OleDb.OleDbTransaction

        ' NewBillID is fetched before any validation and is the key for every insert below,
        ' including a modify. The deletes use cmbReferenceID.Text instead, so a modify writes its
        ' new rows under NewBillID rather than under the reference ID it removed.
        NewBillID = GetNewBillReferenceID()

        DBCon.ConnectionString = ConString
        ' The connection is opened before the field checks, so every early exit from here on has
        ' to close it itself.
        DBCon.Open()

        ' A format ID is demanded only when the new-bill option is selected. The settings copies
        ' below select rows by this format ID.
        If rbNewBill.Checked Then
            If Trim(cmbBonusFormatID.Text) = "" Then
                MsgBox("Bonus Format ID Should Not Be Blank.", MsgBoxStyle.Critical)
                cmbBonusFormatID.Focus()
                DBCon.Close()
                Exit Sub
            End If
        End If

        If Trim(txtBillTitle.Text) = "" Then
            MsgBox("Bill Title Should Not Be Blank.", MsgBoxStyle.Critical)
            txtBillTitle.Focus()
            DBCon.Close()
            Exit Sub
        End If

        ' ShowQuit asks the user to confirm the operation and leaves the answer in MYQUIT. Only
        ' YES goes on to check the lock date and write. Any other answer falls to the Else branch
        ' at the end.
        ShowQuit(byteOperation)

        If MYQUIT = YES Then

            ' Only users whose type is not "A" are held to the lock date. The check compares the
            ' posting month and year from dtPostOn with G__ADMIN_LOCK_DATE.
            If Trim(G__CURRENT_UTYPE) <> "A" Then
                If dtPostOn.Value.Year <= G__ADMIN_LOCK_DATE.Year Then
                    ' With a lock month of 3 in year Y, any month of an earlier year is refused,
                    ' and so are months 1 to 3 of year Y. Month 4 of year Y passes, and a later
                    ' year skips both tests because the outer year test fails.
                    If dtPostOn.Value.Year < G__ADMIN_LOCK_DATE.Year Or dtPostOn.Value.Month <= G__ADMIN_LOCK_DATE.Month Then
                        MsgBox("You Can't Generate Or Delete The Bonus Bill Before The Admin Lock Date. Meet administrator to unlock it.", MsgBoxStyle.Critical)
                        DBCon.Close()
                        Exit Sub
                    End If
                End If
            End If

            ' Every command below is attached to this transaction, so a failure in any one of them
            ' undoes all the deletes and inserts together.
            T = DBCon.BeginTransaction()

            Try

                'This code is for deleting a record

                If byteOperation = GC__MODIFY Or byteOperation = GC__DELETE Then
                    ' The same delete sequence serves both modify and delete, clearing the bill
                    ' from every table it was written to. OleDb binds "?" placeholders by
                    ' position, not by parameter name, so each Add must follow the order of the
                    ' placeholders in its SQL.
                    DBCmd = New OleDb.OleDbCommand("Delete From PS_BonusBillHead Where BonusBillID=?", DBCon)
                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@BonusBillID", cmbReferenceID.Text))
                    DBCmd.Transaction = T
                    DBCmd.ExecuteNonQuery()
                    DBCmd = Nothing

                    DBCmd = New OleDb.OleDbCommand("Delete From PS_BonusBillDetails Where BonusBillID=?", DBCon)
                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@BonusBillID", cmbReferenceID.Text))
                    DBCmd.Transaction = T
                    DBCmd.ExecuteNonQuery()
                    DBCmd = Nothing

                    DBCmd = New OleDb.OleDbCommand("Delete From PS_BonusBillOldSetting Where BonusBillID=?", DBCon)
                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@BonusBillID", cmbReferenceID.Text))
                    DBCmd.Transaction = T
                    DBCmd.ExecuteNonQuery()
                    DBCmd = Nothing

                    DBCmd = New OleDb.OleDbCommand("Delete From PS_BonusSettingOldHeads Where BonusBillID=?", DBCon)
                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@BonusBillID", cmbReferenceID.Text))
                    DBCmd.Transaction = T
                    DBCmd.ExecuteNonQuery()
                    DBCmd = Nothing

                    DBCmd = New OleDb.OleDbCommand("Delete From PS_BonusBillBlankHeads Where BonusBillID=?", DBCon)
                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@BonusBillID", cmbReferenceID.Text))
                    DBCmd.Transaction = T
                    DBCmd.ExecuteNonQuery()
                    DBCmd = Nothing

                    ' The posted GPF, cash, income tax and deduction tables key the bill by
                    ' ReferenceID, and the field-wise distribution table by ArrearBillID. All of
                    ' them are given the same reference ID as the bill tables.
                    DBCmd = New OleDb.OleDbCommand("Delete From PS_GPFPostedAmount Where ReferenceID=?", DBCon)
                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@ReferenceID", cmbReferenceID.Text))
                    DBCmd.Transaction = T
                    DBCmd.ExecuteNonQuery()
                    DBCmd = Nothing

                    DBCmd = New OleDb.OleDbCommand("Delete From PS_CashPostedAmount Where ReferenceID=?", DBCon)
                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@ReferenceID", cmbReferenceID.Text))
                    DBCmd.Transaction = T
                    DBCmd.ExecuteNonQuery()
                    DBCmd = Nothing

                    DBCmd = New OleDb.OleDbCommand("Delete From PS_IncomeTaxPostedAmt Where ReferenceID=?", DBCon)
                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@ReferenceID", cmbReferenceID.Text))
                    DBCmd.Transaction = T
                    DBCmd.ExecuteNonQuery()
                    DBCmd = Nothing

                    DBCmd = New OleDb.OleDbCommand("Delete From PS_DeductionPostedAmount Where ReferenceID=?", DBCon)
                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@ReferenceID", cmbReferenceID.Text))
                    DBCmd.Transaction = T
                    DBCmd.ExecuteNonQuery()
                    DBCmd = Nothing

                    DBCmd = New OleDb.OleDbCommand("Delete From PS_ArearRestDistField Where ArrearBillID=?", DBCon)
                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@ArrearBillID", cmbReferenceID.Text))
                    DBCmd.Transaction = T
                    DBCmd.ExecuteNonQuery()
                    DBCmd = Nothing

                    ' Print setup rows stored under the bill's reference ID are removed only on a
                    ' delete. A modify keeps them.
                    If byteOperation = GC__DELETE Then
                        DBCmd = New OleDb.OleDbCommand("Delete From P_PrintSetupEnvironment Where SetupFor=?", DBCon)
                        DBCmd.Parameters.Add(New OleDb.OleDbParameter("@SetupFor", cmbReferenceID.Text))
                        DBCmd.Transaction = T
                        DBCmd.ExecuteNonQuery()
                        DBCmd = Nothing

                        DBCmd = New OleDb.OleDbCommand("Delete From IntactPageSetupEnvironment Where SetupFor=?", DBCon)
                        DBCmd.Parameters.Add(New OleDb.OleDbParameter("@SetupFor", cmbReferenceID.Text))
                        DBCmd.Transaction = T
                        DBCmd.ExecuteNonQuery()
                        DBCmd = Nothing
                    End If
                End If

                'This code is for inserting a record

                If byteOperation = GC__ADDNEW Or byteOperation = GC__MODIFY Then

                    ' One header row per bill. The bonus month and year and the posting month and
                    ' year are split from two date pickers into separate integer columns.
                    DBCmd = New OleDb.OleDbCommand("Insert Into PS_BonusBillHead (BonusBillID,BonusFormatID,BonusMonth,BonusYear,BillTitle,PostedComments,PostOnMonth,PostOnYear,FootNote) Values(?,?,?,?,?,?,?,?,?)", DBCon)
                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@BonusBillID", Trim(NewBillID)))
                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@BonusFormatID", cmbBonusFormatID.Text))
                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@BonusMonth", dtBonusMonthYear.Value.Month))
                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@BonusYear", dtBonusMonthYear.Value.Year))
                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@BillTitle", txtBillTitle.Text))
                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@PostedComments", Trim(txtPostingComments.Text)))
                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@PostOnMonth", dtPostOn.Value.Month))
                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@PostOnYear", dtPostOn.Value.Year))
                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@FootNote", Trim(txtFootNote.Text)))
                    DBCmd.Transaction = T
                    DBCmd.ExecuteNonQuery()
                    DBCmd = Nothing

                    ' Copies every setting row of the chosen format into per-bill rows under
                    ' NewBillID. The ID is embedded as a string literal in the SELECT list with
                    ' its single quotes doubled, so an apostrophe in it cannot end the literal
                    ' early. The format ID is still passed as a parameter.
                    DBCmd = New OleDb.OleDbCommand("Insert Into PS_BonusBillOldSetting (BonusBillID,PayHeadID,PH_Title,PH_SeqNo,IsPrintInPayBill,IsPrintHeadTotal,IsRoundOff,IsEffectedOnAttendance,ColumnWidth,PHHeadType,Expression) Select '" & Replace(Trim(NewBillID), "'", "''") & "',PayHeadID,PH_Title,PH_SeqNo,IsPrintInPayBill,IsPrintHeadTotal,IsRoundOff,IsEffectedOnAttendance,ColumnWidth,PHHeadType,Expression From PS_BonusBillSetting Where BonusFormatID=?", DBCon)
                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@BonusFormatID", cmbBonusFormatID.Text))
                    DBCmd.Transaction = T
                    DBCmd.ExecuteNonQuery()
                    DBCmd = Nothing

                    ' Same copy pattern for the format's header settings, read from
                    ' PS_BonusSettingHead, giving one row per matching format row under NewBillID.
                    DBCmd = New OleDb.OleDbCommand("Insert Into PS_BonusSettingOldHeads (BonusBillID,BonusBillTitle,NetAmtHeadID,DistIncomeTaxHID,DistGPFHID,DistCashHID,DistEduCess,DistTotTax,DistEPF) Select '" & Replace(Trim(NewBillID), "'", "''") & "',BonusBillTitle,NetAmtHeadID,DistIncomeTaxHID,DistGPFHID,DistCashHID,DistEduCess,DistTotTax,DistEPF From PS_BonusSettingHead Where BonusFormatID=?", DBCon)
                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@BonusFormatID", cmbBonusFormatID.Text))
                    DBCmd.Transaction = T
                    DBCmd.ExecuteNonQuery()
                    DBCmd = Nothing

                    ' Rows run from the first non-fixed row to the second-to-last, so the final
                    ' grid row is never saved. In each employee row, column 4 holds the employee
                    ' ID and column 9 the sequence number.
                    For i = Grid.FixedRows To Grid.Rows - 2

                        'Insert values into column
                        For us = Grid.FixedCols To Grid.Cols - 1
                            ' Fixed row 4 of each column marks its kind. Columns marked "S__" or
                            ' "SB_" get no detail row. Every other column writes one PayAmt per
                            ' employee, even when it is zero, with the pay head taken from row 0
                            ' of that column.
                            If Trim(Grid.get_TextMatrix(4, us)) <> "S__" Then
                                If Trim(Grid.get_TextMatrix(4, us)) <> "SB_" Then
                                    'Insert all the payhead amounts to PS_BonusBillDetails table
                                    DBCmd = New OleDb.OleDbCommand("Insert Into PS_BonusBillDetails (BonusBillID,Emp_ID,SeqNo,PayHead,PayAmt) Values(?,?,?,?,?)", DBCon)
                                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@BonusBillID", Trim(NewBillID)))
                                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@Emp_ID", Trim(Grid.get_TextMatrix(i, 4))))
                                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@SeqNo", Trim(Grid.get_TextMatrix(i, 9))))
                                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@PayHead", Trim(Grid.get_TextMatrix(0, us))))
                                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@PayAmt", MSNum(Grid.get_TextMatrix(i, us))))
                                    DBCmd.Transaction = T
                                    DBCmd.ExecuteNonQuery()
                                    DBCmd = Nothing
                                Else
                                    If Trim(Grid.get_TextMatrix(i, us)) <> "" Then
                                    End If
                                End If
                            End If
                        Next

                        'Insert Amount Disbursed In Different Fields For Bonus
                        dblAmt = MSNum(Grid.get_TextMatrix(i, iColGPF))

                        'Save Posted Amount GPF
                        If dblAmt <> 0 Then

                            ' Each of the four posted-amount tables gets a row for an employee
                            ' only when that employee's amount in its column is non-zero. All four
                            ' tables record the posting month and year from dtPostOn, not the
                            ' bonus month, and all four repeat the posting comments.
                            DBCmd = New OleDb.OleDbCommand("Insert Into PS_GPFPostedAmount (ReferenceID,EmpID,P_Year,P_Mon,Amount,Comments) Values(?,?,?,?,?,?)", DBCon)
                            DBCmd.Parameters.Add(New OleDb.OleDbParameter("@ReferenceID", Trim(NewBillID)))
                            DBCmd.Parameters.Add(New OleDb.OleDbParameter("@EmpID", Trim(Grid.get_TextMatrix(i, 4))))
                            DBCmd.Parameters.Add(New OleDb.OleDbParameter("@P_Year", dtPostOn.Value.Year))
                            DBCmd.Parameters.Add(New OleDb.OleDbParameter("@P_Mon", dtPostOn.Value.Month))
                            DBCmd.Parameters.Add(New OleDb.OleDbParameter("@PayAmt", dblAmt))
                            DBCmd.Parameters.Add(New OleDb.OleDbParameter("@Comments", Trim(txtPostingComments.Text)))
                            DBCmd.Transaction = T
                            DBCmd.ExecuteNonQuery()
                            DBCmd = Nothing
                        End If

                        ' The income tax posting reads the total-tax column iColTotTax, not the
                        ' separate tax column used for the field-wise rows further down.
                        dblAmt = MSNum(Grid.get_TextMatrix(i, iColTotTax))

                        'Save Posted Amount Tax
                        If dblAmt <> 0 Then

                            DBCmd = New OleDb.OleDbCommand("Insert Into PS_IncomeTaxPostedAmt (ReferenceID,EmpID,P_Year,P_Mon,Amount,Comments) Values(?,?,?,?,?,?)", DBCon)
                            DBCmd.Parameters.Add(New OleDb.OleDbParameter("@ReferenceID", Trim(NewBillID)))
                            DBCmd.Parameters.Add(New OleDb.OleDbParameter("@EmpID", Trim(Grid.get_TextMatrix(i, 4))))
                            DBCmd.Parameters.Add(New OleDb.OleDbParameter("@P_Year", dtPostOn.Value.Year))
                            DBCmd.Parameters.Add(New OleDb.OleDbParameter("@P_Mon", dtPostOn.Value.Month))
                            DBCmd.Parameters.Add(New OleDb.OleDbParameter("@PayAmt", dblAmt))
                            DBCmd.Parameters.Add(New OleDb.OleDbParameter("@Comments", Trim(txtPostingComments.Text)))
                            DBCmd.Transaction = T
                            DBCmd.ExecuteNonQuery()
                            DBCmd = Nothing
                        End If

                        ' The cash posting takes the employee's amount from the net amount column
                        ' iColNetAmt.
                        dblAmt = MSNum(Grid.get_TextMatrix(i, iColNetAmt))

                        'Save Posted Amount Cash
                        If dblAmt <> 0 Then

                            DBCmd = New OleDb.OleDbCommand("Insert Into PS_CashPostedAmount (ReferenceID,EmpID,P_Year,P_Mon,Amount,Comments) Values(?,?,?,?,?,?)", DBCon)
                            DBCmd.Parameters.Add(New OleDb.OleDbParameter("@ReferenceID", Trim(NewBillID)))
                            DBCmd.Parameters.Add(New OleDb.OleDbParameter("@EmpID", Trim(Grid.get_TextMatrix(i, 4))))
                            DBCmd.Parameters.Add(New OleDb.OleDbParameter("@P_Year", dtPostOn.Value.Year))
                            DBCmd.Parameters.Add(New OleDb.OleDbParameter("@P_Mon", dtPostOn.Value.Month))
                            DBCmd.Parameters.Add(New OleDb.OleDbParameter("@PayAmt", dblAmt))
                            DBCmd.Parameters.Add(New OleDb.OleDbParameter("@Comments", Trim(txtPostingComments.Text)))
                            DBCmd.Transaction = T
                            DBCmd.ExecuteNonQuery()
                            DBCmd = Nothing
                        End If

                        dblAmt = MSNum(Grid.get_TextMatrix(i, iColEPF))

                        'Save Posted Amount EPF
                        If dblAmt <> 0 Then

                            DBCmd = New OleDb.OleDbCommand("Insert Into PS_DeductionPostedAmount (ReferenceID,EmpID,P_Year,P_Mon,HeadDesc,Amount,Comments) Values(?,?,?,?,?,?,?)", DBCon)
                            DBCmd.Parameters.Add(New OleDb.OleDbParameter("@ReferenceID", Trim(NewBillID)))
                            DBCmd.Parameters.Add(New OleDb.OleDbParameter("@EmpID", Trim(Grid.get_TextMatrix(i, 4))))
                            DBCmd.Parameters.Add(New OleDb.OleDbParameter("@P_Year", dtPostOn.Value.Year))
                            DBCmd.Parameters.Add(New OleDb.OleDbParameter("@P_Mon", dtPostOn.Value.Month))
                            ' HeadDesc is read from fixed row 9 of the EPF column, so every
                            ' employee's deduction row carries the same description.
                            DBCmd.Parameters.Add(New OleDb.OleDbParameter("@HeadDesc", Trim(Grid.get_TextMatrix(9, iColEPF))))
                            DBCmd.Parameters.Add(New OleDb.OleDbParameter("@PayAmt", dblAmt))
                            DBCmd.Parameters.Add(New OleDb.OleDbParameter("@Comments", Trim(txtPostingComments.Text)))
                            DBCmd.Transaction = T
                            DBCmd.ExecuteNonQuery()
                            DBCmd = Nothing
                        End If

                        'Insert Arear Amount Field Wise
                        For us = Grid.FixedCols To Grid.Cols - 1
                            ' A field-wise row is written only for the tax, education cess and
                            ' cash columns, and only when row 6 of that column is flagged "T". For
                            ' example, a cash column flagged "T" with an employee amount of 0
                            ' writes nothing for that employee. The column's row 0 value becomes
                            ' DistHeadID.
                            If Trim(Grid.get_TextMatrix(6, us)) = "T" And (us = iColTax Or us = iColEduCess Or us = iColCash) Then
                                dblAmt = MSNum(Grid.get_TextMatrix(i, us))
                                If dblAmt <> 0 Then

                                    'Save Amount Field Wise For Tax, EduCess And Cash

                                    DBCmd = New OleDb.OleDbCommand("Insert Into PS_ArearRestDistField (ArrearBillID,Emp_ID,DistHeadID,PayAmt) Values(?,?,?,?)", DBCon)
                                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@ArrearBillID", Trim(NewBillID)))
                                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@EmpID", Trim(Grid.get_TextMatrix(i, 4))))
                                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@DistHeadID", Trim(Grid.get_TextMatrix(0, us))))
                                    DBCmd.Parameters.Add(New OleDb.OleDbParameter("@PayAmt", dblAmt))
                                    DBCmd.Transaction = T
                                    DBCmd.ExecuteNonQuery()
                                    DBCmd = Nothing
                                End If
                            End If
                        Next
                    Next

                End If

                ' Commit makes every delete and insert of this save take effect together.
                T.Commit()
                DBCon.Close()
            Catch ex As Exception
                ' On any exception the raw error text is shown first, then a generic message. The
                ' whole transaction is then rolled back, so no delete or insert from this call
                ' remains.
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                T.Rollback()
                DBCon.Close()
            End Try
            ' Reached after both commit and rollback, so the form closes and ShowBonusPayBillForm
            ' is called even when the save failed.
            Me.Close()
            ShowBonusPayBillForm()
        Else
            ' The user declined in ShowQuit, so nothing was written. A pending delete is switched
            ' back to modify mode before the connection opened above is closed.
            If byteOperation = GC__DELETE Then
                byteOperation = GC__MODIFY
            End If
            DBCon.Close()
        End If
    End Sub

End Class
