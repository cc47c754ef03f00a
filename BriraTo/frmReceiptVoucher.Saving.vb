' Saves a receipt voucher from this form's fields and routes printed pages to the right layout.
' SaveData checks permissions, validates the entry, hands off to challan generation when that box
' is ticked, and otherwise asks for confirmation through ShowQuit and MYQUIT. It then does all
' numbering and writing in one transaction: it numbers the voucher, deletes the old header, detail
' and cheque rows for modify or delete, and reinserts them for add or modify. After that it prints
' new vouchers, closes the form and reopens it in add-new mode. The flow depends on form state
' that the two methods share: byteOperation, byteV_TYPE, lngNewVNo, CreateTimeStamp, strUserCode,
' prnMod and IsPrintChallan.
Imports System.Data.OleDb
Imports ADODB
Imports System.Math
Imports System.Drawing.Printing


Imports Microsoft.Office.Interop

Partial Public Class frmReceiptVoucher
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Entry point for saving. The order matters: permissions first, then display mode, then field
    ''' validation, the challan branch, the user's confirmation, and last the transactional write.
    ''' </summary>
    Private Sub SaveData()
        ' Each operation needs its own permission flag to be exactly "Y". A blank or any other
        ' value blocks that operation only.
        If Perm.AddNew <> "Y" And byteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new voucher.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Perm.Modify <> "Y" And byteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify voucher.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Perm.Delete <> "Y" And byteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete voucher.", MsgBoxStyle.Information)
            Exit Sub
        End If


        ' Display mode never writes. This check comes after the permission checks, so a
        ' display-only call never shows a permission message.
        If byteOperation = GC__DISPLAY Then Exit Sub

        Dim cmd As OleDbCommand
        Dim dReader As OleDbDataReader

        ' The connection opens before validation, so every validation failure below has to close
        ' it before leaving.
        Dim cnTemp As New OleDbConnection

        cnTemp.ConnectionString = ConString
        cnTemp.Open()

        If Trim(txtBookNo.Text) = "" Then
            MsgBox("Book Number Should Not Be Blank.", MsgBoxStyle.Critical)
            txtBookNo.Focus()
            cnTemp.Close()
            Exit Sub
        End If

        If Trim(txtVSrNo.Text) = "" Then
            MsgBox("Receipt Number Should Not Be Blank.", MsgBoxStyle.Critical)
            txtVSrNo.Focus()
            cnTemp.Close()
            Exit Sub
        End If

        If IsVDateIsCurFinYear(dtVoucherDate.Value) = False Then
            MsgBox("Receipt Date Should Be Within Current Financial Year.", MsgBoxStyle.Critical)
            dtVoucherDate.Focus()
            cnTemp.Close()
            Exit Sub
        End If

        If Trim(txtReceiptNumber.Text) = "" Then
            MsgBox("Receipt Number Should Not Be Blank.", MsgBoxStyle.Critical)
            txtReceiptNumber.Focus()
            cnTemp.Close()
            Exit Sub
        End If

        If Trim(txtName.Text) = "" Then
            MsgBox("Name Should Not Be Blank.", MsgBoxStyle.Critical)
            txtName.Focus()
            cnTemp.Close()
            Exit Sub
        End If

        If Trim(txtCourseDescription.Text) = "" Then
            MsgBox("Course Should Not Be Blank.", MsgBoxStyle.Critical)
            cmbCourseCode.Focus()
            cnTemp.Close()
            Exit Sub
        End If

        If Trim(cmbPart.Text) = "" Then
            MsgBox("Course Part Should Not Be Blank.", MsgBoxStyle.Critical)
            cmbCourseCode.Focus()
            cnTemp.Close()
            Exit Sub
        End If

        If Trim(cmbEnrollmentType.Text) = "" Then
            MsgBox("Enrollment Type Should Not Be Blank.", MsgBoxStyle.Critical)
            cmbEnrollmentType.Focus()
            cnTemp.Close()
            Exit Sub
        End If

        ' The displayed total is deformatted before the check. A blank or zero total stops the
        ' save, and so does a negative one.
        If DeformatNum(txtGrandTot.Text) <= 0 Then
            MsgBox("Total Amount Should Be More Than Zero.", MsgBoxStyle.Critical)
            TxtTemp.Focus()
            cnTemp.Close()
            Exit Sub
        End If

        ' Any payment mode other than cash needs a reference number. A bank name is also required
        ' for cheque and DD, but not for online payments.
        If rdbCash.Checked = False Then
            If Trim(txtCheqNo.Text) = "" Then
                MsgBox("Cheq./DD/Online Reference Number Should Not Be Blank.", MsgBoxStyle.Critical)
                txtCheqNo.Focus()
                cnTemp.Close()
                Exit Sub
            End If

            If Trim(cmbBankName.Text) = "" And rdbOnline.Checked = False Then
                MsgBox("Bank Name Should Not Be Blank.", MsgBoxStyle.Critical)
                cmbBankName.Focus()
                cnTemp.Close()
                Exit Sub
            End If
        End If


        If byteOperation = GC__ADDNEW Then
            ' This is only a warning and does not stop the save. Both date bounds are the voucher
            ' date, so it finds receipts for the same registration on that exact day. A blank
            ' registration or "0" is skipped.
            If Not Trim(txtRegNumber.Text) = "" And Not Trim(txtRegNumber.Text) = "0" Then
                cmd = New OleDbCommand("Select Reg_No From P_ReceiptVoucher Where Reg_No=? And V_Date >=" & MakeDateConstForDisp(dtVoucherDate.Value, G__DATABASE_ENV) & " And V_Date <=" & MakeDateConstForDisp(dtVoucherDate.Value, G__DATABASE_ENV) & " ", cnTemp)
                cmd.Parameters.Add(New OleDbParameter("@Reg_No", txtRegNumber.Text))
                dReader = cmd.ExecuteReader
                If dReader.Read Then
                    MsgBox("This Is The Next Receipt Voucher For Same Student Today.", MsgBoxStyle.Information)
                End If
                cmd = Nothing
                dReader = Nothing
            End If
        End If


        Dim nPartSeqNo As Byte
        Dim RecNo As Long

        nPartSeqNo = GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text)

        ' Challan generation replaces saving entirely. It skips confirmation and the transaction,
        ' and it does not close the form.
        If ChkGenChalan.Checked = True Then
            GenerateChallan()
            cnTemp.Close()
            Exit Sub
        End If

        ShowQuit(byteOperation)
        If MYQUIT = YES Then
            ' Users who are not admins cannot save a voucher dated on or before the lock date,
            ' because the comparison is <=. User type "A" bypasses this check.
            If dtVoucherDate.Value <= G__ADMIN_LOCK_DATE And Not Trim(G__CURRENT_UTYPE) = "A" Then
                MsgBox("You Can't Set Voucher Date Before The Admin Lock Date. " & _
                    "Meet administrator to unlock it.", MsgBoxStyle.Critical)
                dtVoucherDate.Focus()
                cnTemp.Close()
                Exit Sub
            End If

            ' On modify or delete, the original creation time is read before the row is deleted,
            ' so the reinserted row keeps it. If no row is found, CreateTimeStamp keeps whatever
            ' value it already held.
            If byteOperation = GC__ADDNEW Then
                CreateTimeStamp = Now
            Else
                cmd = New OleDbCommand("Select CreateTimeStamp From P_ReceiptVoucher Where V_No=? And V_Type=" & byteV_TYPE & " ", cnTemp)
                cmd.Parameters.Add(New OleDbParameter("@V_No", txtReceiptNumber.Text))
                dReader = cmd.ExecuteReader
                If dReader.Read = True Then
                    CreateTimeStamp = dReader.GetDateTime(0)
                End If
                cmd = Nothing
                dReader = Nothing
            End If


            Dim TRAN As OleDb.OleDbTransaction = cnTemp.BeginTransaction()
            Dim SqlMaxVNo As String
            Dim committed As Boolean = False

            Try
                ' The TABLOCKX and HOLDLOCK hints keep an exclusive table lock until commit, so
                ' concurrent saves cannot read the same maximum. A NULL maximum converts to "" and
                ' starts numbering at 0. Otherwise the query runs a second time to get the value.
                ' For example, a maximum of 41 gives the new voucher 42. On modify, lngNewVNo
                ' takes the maximum but the receipt number is left unchanged.
                SqlMaxVNo = "Select Max(V_No) From P_ReceiptVoucher WITH(TABLOCKX,HOLDLOCK) Where V_Type=" & byteV_TYPE & " "

                cmd = New OleDbCommand(SqlMaxVNo, cnTemp)
                cmd.Transaction = TRAN
                If cmd.ExecuteScalar.ToString = "" Then
                    lngNewVNo = 0
                Else
                    lngNewVNo = cmd.ExecuteScalar()
                End If

                If byteOperation = GC__ADDNEW Then
                    lngNewVNo = lngNewVNo + 1
                    txtReceiptNumber.Text = lngNewVNo
                    cmd = Nothing
                End If

                ' The book serial is renumbered only when the entered book and serial already
                ' exist in the current financial year. For example, if serial 12 exists in a book
                ' whose highest serial is 15, a new voucher gets 16. On modify, the voucher's own
                ' row matches, but nothing is renumbered.
                cmd = New OleDbCommand("Select VSrNo From P_ReceiptVoucher WITH(TABLOCKX,HOLDLOCK) Where FinYearCode=" & CStr(G__CUR_FINYEARCODE) & " And V_Type=" & byteV_TYPE & " And BookNo=? And VSrNo=?", cnTemp)
                cmd.Parameters.Add(New OleDbParameter("@BookNo", txtBookNo.Text))
                cmd.Parameters.Add(New OleDbParameter("@VSrNo", txtVSrNo.Text))
                cmd.Transaction = TRAN
                dReader = cmd.ExecuteReader
                If dReader.Read Then
                    cmd = New OleDbCommand("Select Max(VSrNo) From P_ReceiptVoucher WITH(TABLOCKX,HOLDLOCK) Where FinYearCode=" & CStr(G__CUR_FINYEARCODE) & " And V_Type=" & byteV_TYPE & " And BookNo=?", cnTemp)
                    cmd.Parameters.Add(New OleDbParameter("@BookNo", txtBookNo.Text))
                    cmd.Transaction = TRAN
                    If cmd.ExecuteScalar.ToString = "" Then
                        RecNo = 0
                    Else
                        RecNo = cmd.ExecuteScalar()
                    End If

                    If byteOperation = GC__ADDNEW Then
                        RecNo = RecNo + 1
                        txtVSrNo.Text = RecNo
                        cmd = Nothing
                    End If
                End If
                cmd = Nothing
                dReader = Nothing

                ' Only new vouchers take the current user. A modified voucher reinserts whatever
                ' strUserCode already holds.
                If byteOperation = GC__ADDNEW Then
                    strUserCode = G__CURRENT_UID
                End If


                ' Modify is done as a delete followed by a reinsert. Header, details and cheque
                ' info are removed by voucher number and type inside the transaction. For a
                ' delete, the work ends here.
                If byteOperation = GC__MODIFY Or byteOperation = GC__DELETE Then
                    cmd = New OleDbCommand("Delete From P_ReceiptVoucher Where V_No=? And V_Type=" & byteV_TYPE & " ", cnTemp)
                    cmd.Parameters.Add(New OleDbParameter("@V_No", txtReceiptNumber.Text))
                    cmd.Transaction = TRAN
                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                    cmd = New OleDbCommand("Delete From P_ReceiptVoucherDetails Where V_No=? And V_Type=" & byteV_TYPE & " ", cnTemp)
                    cmd.Parameters.Add(New OleDbParameter("@V_No", txtReceiptNumber.Text))
                    cmd.Transaction = TRAN
                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                    cmd = New OleDbCommand("Delete From P_ChequeDDInfo Where VNo=? And VType=" & byteV_TYPE & " ", cnTemp)
                    cmd.Parameters.Add(New OleDbParameter("@VNo", txtReceiptNumber.Text))
                    cmd.Transaction = TRAN
                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                End If


                If byteOperation = GC__ADDNEW Or byteOperation = GC__MODIFY Then


                    ' The financial year, voucher type, dates and session are spliced into the SQL
                    ' text, and user fields are bound as parameters in the order of the question
                    ' marks. The flag is "C" when the cancelled label is shown and "O" otherwise.
                    ' A blank registration is stored as 0.
                    cmd = New OleDbCommand("Insert Into P_ReceiptVoucher (FinYearCode,BookNo,VSrNo,V_No,V_Type,V_Date,SessionCode,Reg_No,StudentName,FatherName,CourseCode,Part_Seq_No,UserCode,CreateTimeStamp,Flag,Narration,AdditionalInfo,EnrollmentType)" & _
                                                " Values(" & CStr(G__CUR_FINYEARCODE) & ",?,?,?," & byteV_TYPE & "" & _
                                                "," & MakeDateConstForUpdt(dtVoucherDate.Value, G__DATABASE_ENV) & "," & byteSessionCode & _
                                                ",?,?,?,?,?,?," & MakeDateTimeConstForUpdt(CreateTimeStamp, G__DATABASE_ENV) & ",'" & IIf(lblCancelVoucher.Visible = True, "C", "O") & "',?,?,?)", cnTemp)
                    cmd.Parameters.Add(New OleDbParameter("@BookNo", txtBookNo.Text))
                    cmd.Parameters.Add(New OleDbParameter("@VSrNo", txtVSrNo.Text))
                    cmd.Parameters.Add(New OleDbParameter("@V_No", txtReceiptNumber.Text))
                    cmd.Parameters.Add(New OleDbParameter("@Reg_No", IIf(Trim(txtRegNumber.Text) = "", 0, txtRegNumber.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@StudentName", Trim(txtName.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@FatherName", Trim(txtFatherName.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", nPartSeqNo))
                    cmd.Parameters.Add(New OleDbParameter("@UserCode", strUserCode))
                    cmd.Parameters.Add(New OleDbParameter("@Narration", Trim(txtNarration.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@AdditionalInfo", Trim(txtAdditionalInfo.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@EnrollmentType", Trim(cmbEnrollmentType.Text)))
                    cmd.Transaction = TRAN
                    cmd.ExecuteNonQuery()
                    cmd = Nothing

                    Dim strMsg As String
                    Dim rn As Integer
                    ' Row 0 is skipped. SrNo is the grid row index, so rows rejected by
                    ' CheckValidRow leave gaps in the numbering. The code comes from column 0, and
                    ' the deformatted amount from column 6 is written directly into the SQL.
                    For rn = 1 To Grid.Rows - 1
                        If CheckValidRow(rn) = True Then
                            cmd = New OleDbCommand("Insert Into P_ReceiptVoucherDetails (V_No,V_Type,SrNo,RC_Code,Amount) Values(?," & byteV_TYPE & "," & rn & ",?," & DeformatNum(Grid.TextMatrix(rn, 6)) & " )", cnTemp)
                            cmd.Parameters.Add(New OleDbParameter("@V_No", txtReceiptNumber.Text))
                            cmd.Parameters.Add(New OleDbParameter("@RC_Code", Trim(Grid.TextMatrix(rn, 0))))
                            cmd.Transaction = TRAN
                            cmd.ExecuteNonQuery()
                            cmd = Nothing
                        End If
                    Next

                    ' The payment type is stored as "C" for cheque, "D" for DD, or "O" when
                    ' neither is checked, which covers online.
                    If rdbCash.Checked = False Then
                        If rdbCheque.Checked = True Then
                            strMsg = "C"
                        ElseIf rdbDD.Checked = True Then
                            strMsg = "D"
                        Else
                            strMsg = "O"
                        End If
                        cmd = New OleDbCommand("Insert Into P_ChequeDDInfo (VType,VNo,PayType,CheqDDNo,Dated,BankName,InFavorOf) Values(?,?,?,?,?,?,?)", cnTemp)
                        cmd.Parameters.Add(New OleDbParameter("@VType", byteV_TYPE))
                        cmd.Parameters.Add(New OleDbParameter("@VNo", txtReceiptNumber.Text))
                        cmd.Parameters.Add(New OleDbParameter("@PayType", Trim(strMsg)))
                        cmd.Parameters.Add(New OleDbParameter("@CheqDDNo", Trim(txtCheqNo.Text)))
                        ' The cheque date is passed as the date picker's display text, not as its
                        ' DateTime value.
                        cmd.Parameters.Add(New OleDbParameter("@Dated", dtDated.Text))
                        cmd.Parameters.Add(New OleDbParameter("@BankName", Trim(cmbBankName.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@InFavorOf", Trim(cmbFavorof.Text)))
                        cmd.Transaction = TRAN
                        cmd.ExecuteNonQuery()
                        cmd = Nothing
                    End If


                End If
                ' The committed flag lets the handler tell a write failure from an error after
                ' commit, such as in printing. After commit only the error text is shown and no
                ' rollback is attempted.
                TRAN.Commit()
                committed = True
                cnTemp.Close()
                ' Only new vouchers print automatically after saving. Modified vouchers do not
                ' reprint.
                If byteOperation = GC__ADDNEW Then
                    PrintVoucher()

                End If

            Catch ex As Exception
                MsgBox(ex.Message)
                If Not committed Then
                    MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                    TRAN.Rollback()
                End If
                cnTemp.Close()
            End Try

            ' This runs after success and after a failed, rolled-back save alike. The form closes
            ' and a blank add-new voucher form opens.
            Me.Close()
            ShowReceiptVoucher(GC__ADDNEW, 0)


        Else
            ' When confirmation is declined, a pending delete falls back to modify mode so the
            ' form stays editable.
            If byteOperation = GC__DELETE Then byteOperation = GC__MODIFY
            cnTemp.Close()
        End If

    End Sub

    ''' <summary>
    ''' Each page goes to the challan layout when the challan box is ticked or IsPrintChallan is
    ''' set. txtChallanNo must then convert with CLng. Otherwise prnMod picks layout 1 or 2, and any
    ''' other value draws nothing on the page.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        If ChkGenChalan.Checked = True Or IsPrintChallan Then
            Call PD_PrintChallan(sender, e, CLng(txtChallanNo.Text))
        ElseIf prnMod = 1 Then
            Call PD_prnMod1(sender, e)
        ElseIf prnMod = 2 Then
            Call PD_prnMod2(sender, e)
        End If

    End Sub
End Class
