' Loads a saved fee voucher into the receipt form and keeps the on-screen totals in step with the
' fee-head grid. ShowVoucher reads the voucher header, the student's part details, the selectable
' installment range and the voucher's fee-head lines. It fills the form controls and grid columns,
' then calls SetInstallmentTot, SetTotalAmount and SetCheqDdDetails in that order.
' SetInstallmentTot sets the form-level totals TotChargableAmt, TotalConcessionAmt and TotPaidAmt,
' which SetTotalAmount then reads. setSubTotal writes per-group subtotals into hidden grid column
' 8. Throughout, rows whose column 2 holds "C" count as concessions and are subtracted where other
' rows are added.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Partial Public Class frmFeeReceipt_Gen
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Looks up the voucher by number and the form's current byteV_TYPE. A match puts the form into
    ''' modify mode, or into display mode for locked or foreign vouchers. No match shows an error
    ''' and leaves the form as it was.
    ''' </summary>
    Private Sub ShowVoucher(ByVal VoucherNumber As Long)

        ' The permission check runs before any connection is opened, so an unauthorised user
        ' causes no database access.
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display the voucher.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' One connection serves every query below. The Finally block closes it, including on the
        ' early Exit Sub paths.
        Dim cnDataBase As Object = New OleDbConnection
        cnDataBase.ConnectionString = DatabaseLibrary.ConString
        cnDataBase.Open()
        Try
        Dim cmShowFhcAmt As OleDbCommand
        Dim rdShowFhcAmt As OleDbDataReader
        Dim cmShowFhcAmt2 As OleDbCommand
        Dim rdShowFhcAmt2 As OleDbDataReader

        Dim bytecol As Integer
        Dim strInstallmentDesc As String

        lblInsMsg.Visible = False
        ' tmpFlag stays True while controls are being filled and is reset only at the end of the
        ' successful path.
        tmpFlag = True
        cmShowFhcAmt2 = New OleDbCommand("Select V_No,V_Type,V_Date,SessionCode,CourseCode,Part_Seq_No,Registration_No,Installment_No,Installment_NoTo,UserCode,Flag,Narration,BookNo,VSrNo From P_FeeVoucher Where V_No=" & VoucherNumber & " And V_Type=" & byteV_TYPE & " ", cnDataBase)
        rdShowFhcAmt2 = cmShowFhcAmt2.ExecuteReader()
        ' Reader columns follow the SELECT order: 0 V_No, 2 V_Date, 3 SessionCode, 4 CourseCode, 5
        ' Part_Seq_No, 6 Registration_No, 7 Installment_No, 8 Installment_NoTo, 9 UserCode, 10
        ' Flag, 11 Narration, 12 BookNo, 13 VSrNo.
        If rdShowFhcAmt2.Read() Then
            byteOperation = GC__MODIFY
            txtOperation.Text = "MODIFY"
            ' The key fields are locked in modify mode so an existing voucher cannot be moved to
            ' another receipt, student or book.
            cmbToInstallment.Enabled = False
            txtReceiptNumber.Enabled = False
            txtRegistrationNumber.Enabled = False
            txtBookNo.Enabled = False
            txtVSrNo.Enabled = False

            txtBookNo.Text = rdShowFhcAmt2.GetInt16(12)
            txtVSrNo.Text = rdShowFhcAmt2.GetInt64(13)

            txtReceiptNumber.Text = rdShowFhcAmt2.GetInt64(0)
            dtVoucherDate.Text = rdShowFhcAmt2.GetDateTime(2)
            strUserCode = rdShowFhcAmt2.GetString(9)
            txtUser.Text = Trim(DatabaseLibrary.GetUserNameToCode(rdShowFhcAmt2.GetString(9))) & " (" & Trim(rdShowFhcAmt2.GetString(9)) & ")"
            txtNarration.Text = Trim(rdShowFhcAmt2.GetString(11))
            ' A Flag of "C" marks a cancelled voucher. CancelVoucher toggles the same label.
            If Trim(rdShowFhcAmt2.GetString(10)) = "C" Then
                lblCancelVoucher.Visible = True
            Else
                lblCancelVoucher.Visible = False
            End If
            ' ADMIN is never downgraded. Any other user gets display only if the voucher date is
            ' on or before the admin lock date, or if someone else created the voucher.
            If Trim(CommonLibrary.G__CURRENT_UID) <> "ADMIN" Then
                If rdShowFhcAmt2.GetDateTime(2) <= CommonLibrary.G__ADMIN_LOCK_DATE Or Not (Trim(CommonLibrary.G__CURRENT_UID) = Trim(rdShowFhcAmt2.GetString(9))) Then
                    byteOperation = GC__DISPLAY
                    txtOperation.Text = "DISPLAY"
                    ' Re-enabling the receipt number in display mode lets the user type another
                    ' voucher number to view.
                    txtReceiptNumber.Enabled = True

                End If
            End If
            byteSessionCode = rdShowFhcAmt2.GetByte(3)
            ' Joins the student master with the student's part record for this registration, part
            ' and session. Column 4 is the section, 5 the enrollment type and 6 the ex-student
            ' marker.
            cmShowFhcAmt = New OleDbCommand("Select StudentName,FatherName,CourseCode,Part_Seq_No,PartSection,EnrollmentType,IsExStudent From P_Student,P_StudentInPart Where P_StudentInPart.Registration_No=" & rdShowFhcAmt2.GetInt64(6) & " And P_Student.Registration_No=P_StudentInPart.Registration_No And Part_Seq_No=" & rdShowFhcAmt2.GetByte(5) & " And P_StudentInPart.SessionCode=" & byteSessionCode, cnDataBase)
            rdShowFhcAmt = cmShowFhcAmt.ExecuteReader()

            If rdShowFhcAmt.Read() Then

                txtRegistrationNumber.Text = rdShowFhcAmt2.GetInt64(6)
                txtStudentName.Text = rdShowFhcAmt.GetString(0)
                txtFatherName.Text = rdShowFhcAmt.GetString(1)
                strCourseCode = rdShowFhcAmt2.GetString(4)
                txtCourse.Text = DatabaseLibrary.GetCourseDescToCourseCode(rdShowFhcAmt2.GetString(4))
                bytePartSeqNo = rdShowFhcAmt2.GetByte(5)
                txtPart.Text = DatabaseLibrary.GetPart(rdShowFhcAmt2.GetString(4), rdShowFhcAmt2.GetByte(5))

                txtSection.Text = rdShowFhcAmt.GetString(4)

                ' Builds the label from the enrollment type, with "-Ex" appended when IsExStudent
                ' is "Y".
                lblRegularPrivate.Text = Trim(rdShowFhcAmt.GetString(5)) & IIf(Trim(rdShowFhcAmt.GetString(6)) = "Y", "-Ex", "")


            Else
                ' The voucher exists but its student/part row does not, so loading stops before
                ' any installment or grid data is touched.
                MsgBox("Invalid Registration Number.", MsgBoxStyle.Critical)
                txtRegistrationNumber.Focus()
                cnDataBase.Close()
                Exit Sub

            End If

            ' Finds the highest Installment_NoTo covered by this student's vouchers with Flag 'O'
            ' in the session. Max returns NULL when there are none, which is treated as 0 below.
            cmShowFhcAmt = New OleDbCommand("Select Max(Installment_NoTo) From P_FeeVoucher Where SessionCode=" & byteSessionCode & " And V_Type=" & byteV_TYPE & " And Registration_No=" & rdShowFhcAmt2.GetInt64(6) & " And Flag='O'", cnDataBase)
            rdShowFhcAmt = cmShowFhcAmt.ExecuteReader()
            Dim bytePartialFlag As Byte
            bytePartialFlag = 0
            If rdShowFhcAmt.Read() Then
                If rdShowFhcAmt.IsDBNull(0) = True Then
                    bytePartialFlag = 0
                Else
                    bytePartialFlag = rdShowFhcAmt.GetByte(0)
                End If
            End If

            cmShowFhcAmt = Nothing
            rdShowFhcAmt = Nothing
            ' Takes the first installment above the last one paid. For example, with installments
            ' 1 to 4 and a highest paid of 2, NextInstallmentNo becomes 3.
            cmShowFhcAmt = New OleDbCommand("Select Installment_No From P_Installment Where SessionCode=" & byteSessionCode & " And V_Type=" & byteV_TYPE & " And CourseCode=? And Part_Seq_No=" & bytePartSeqNo & " And Installment_No > " & bytePartialFlag & " Order By Installment_No ", cnDataBase)
            cmShowFhcAmt.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strCourseCode)))
            rdShowFhcAmt = cmShowFhcAmt.ExecuteReader()
            NextInstallmentNo = 0
            If rdShowFhcAmt.Read() Then
                NextInstallmentNo = rdShowFhcAmt.GetByte(0)
            End If

            cmShowFhcAmt = Nothing
            rdShowFhcAmt = Nothing

            ' 0 means no installment lies beyond the paid ones, so every installment is listed.
            ' Otherwise the list stops at the next unpaid one, which is 1 to 3 in the example
            ' above.
            If NextInstallmentNo = 0 Then
                cmShowFhcAmt = New OleDbCommand("Select Installment_No From P_Installment Where SessionCode=" & byteSessionCode & " And V_Type=" & byteV_TYPE & " And CourseCode=? And Part_Seq_No=" & bytePartSeqNo & "  Order By Installment_No ", cnDataBase)
                cmShowFhcAmt.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strCourseCode)))
            Else
                cmShowFhcAmt = New OleDbCommand("Select Installment_No From P_Installment Where SessionCode=" & byteSessionCode & " And V_Type=" & byteV_TYPE & " And CourseCode=? And Part_Seq_No=" & bytePartSeqNo & " And Installment_No <=" & NextInstallmentNo & " Order By Installment_No ", cnDataBase)
                cmShowFhcAmt.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strCourseCode)))
            End If
            rdShowFhcAmt = cmShowFhcAmt.ExecuteReader()

            cmbInstallment.Items.Clear()
            Do While rdShowFhcAmt.Read()
                cmbInstallment.Items.Add(DatabaseLibrary.GetInstallmentDescToNo(byteSessionCode, byteV_TYPE, strCourseCode, bytePartSeqNo, rdShowFhcAmt.GetByte(0)))
            Loop

            cmShowFhcAmt = Nothing
            rdShowFhcAmt = Nothing

            ' The "to" combo holds only the voucher's own ending installment, and it stays
            ' disabled in this mode.
            cmbToInstallment.Items.Clear()
            strInstallmentDesc = DatabaseLibrary.GetInstallmentDescToNo(byteSessionCode, byteV_TYPE, strCourseCode, bytePartSeqNo, rdShowFhcAmt2.GetByte(8))
            cmbToInstallment.Items.Add(strInstallmentDesc)
            cmbToInstallment.Text = strInstallmentDesc

            byteInstallmentNoTo = rdShowFhcAmt2.GetByte(8)

            strInstallmentDesc = DatabaseLibrary.GetInstallmentDescToNo(byteSessionCode, byteV_TYPE, strCourseCode, bytePartSeqNo, rdShowFhcAmt2.GetByte(7))
            byteInstallmentNoFrom = rdShowFhcAmt2.GetByte(7)
            cmbInstallment.Text = strInstallmentDesc

            With Grid
                .Clear()
                .FormatString = "SeqNo|FH_Code|FH_Type|AccountCode|||||||<Fee Heads|>Amount"

                ' Rows = 2 gives the header row plus one empty data row for the loop to fill.
                .Rows = 2

                ' Columns 0 to 9 are zero width and hold working data only: 1 fee-head code, 2
                ' fee-head type, 4 chargeable amount, 7 group, 8 subtotal. Only the description
                ' (10) and amount (11) are visible.
                .set_ColWidth(0, 0)
                .set_ColWidth(1, 0)
                .set_ColWidth(2, 0)
                .set_ColWidth(3, 0)
                .set_ColWidth(4, 0)
                .set_ColWidth(5, 0)
                .set_ColWidth(6, 0)
                .set_ColWidth(7, 0)
                .set_ColWidth(8, 0)
                .set_ColWidth(9, 0)
                .set_ColWidth(10, 7800)
                .set_ColWidth(11, 2000)


            End With

            ''Load Grid data.
            TxtTemp.Text = ""
            cmShowFhcAmt = New OleDbCommand("Select Seq_No,FH_Code,Amt_Deposited From P_FeeVoucherDetails Where V_Type=" & byteV_TYPE & " And V_No=" & VoucherNumber & " Order By Seq_No ", cnDataBase)
            rdShowFhcAmt = cmShowFhcAmt.ExecuteReader()
            ' bytecol is the grid row being filled. It starts at 1, just below the header.
            bytecol = 1
            Do While rdShowFhcAmt.Read()
                Grid.Col = 0
                Grid.Row = bytecol
                Grid.Text = rdShowFhcAmt.GetByte(0)

                ' Column 1 is written through TxtTemp rather than Grid.Text. The chargeable-amount
                ' lookup below reads column 1 back through get_TextMatrix, so it relies on that
                ' value having reached the cell.
                Grid.Col = 1
                Grid.Row = bytecol
                TxtTemp.Text = rdShowFhcAmt.GetString(1)

                Grid.Col = 2
                Grid.Row = bytecol
                TxtTemp.Text = DatabaseLibrary.GetFH_TypeToFH_Code(rdShowFhcAmt.GetString(1))


                '''Finding FH Chargeable amount 
                Grid.set_TextMatrix(bytecol, 4, DatabaseLibrary.GetChargeableAmount(txtRegistrationNumber.Text, bytePartSeqNo, byteV_TYPE, byteInstallmentNoFrom, byteInstallmentNoTo, Grid.get_TextMatrix(bytecol, 1), 0))

                Grid.Col = 7
                Grid.Row = bytecol
                TxtTemp.Text = DatabaseLibrary.GetFH_Group(byteV_TYPE, rdShowFhcAmt.GetString(1), byteSessionCode)
                ' For concession-type heads, column 4 is reduced by the concession amount recorded
                ' for the same installment range and fee head.
                If Trim(Grid.get_TextMatrix(bytecol, 2)) = "C" Then
                    Grid.set_TextMatrix(bytecol, 4, Val(Grid.get_TextMatrix(bytecol, 4) - DatabaseLibrary.GetConcessionAmount(txtRegistrationNumber.Text, bytePartSeqNo, byteV_TYPE, byteInstallmentNoFrom, byteInstallmentNoTo, Grid.get_TextMatrix(bytecol, 1), 0)))
                End If
                Grid.Col = 10
                Grid.Row = bytecol
                TxtTemp.Text = DatabaseLibrary.GetFH_DescToFH_Code(rdShowFhcAmt.GetString(1))

                Grid.Col = 11
                Grid.Row = bytecol
                TxtTemp.Text = rdShowFhcAmt.GetDouble(2)
                ' Each row read adds one more grid row, so the grid always has a spare blank row
                ' at the bottom.
                Grid.Rows = Grid.Rows + 1
                bytecol = bytecol + 1
            Loop
            ' Removes that spare row. With 3 detail lines, Rows goes 2 → 5 → 4: the header plus 3
            ' rows.
            Grid.Rows = Grid.Rows - 1
            Grid.Col = 11
            Grid.Row = 1
            ' SetInstallmentTot must run first, because SetTotalAmount builds on the
            ' TotChargableAmt, TotalConcessionAmt and TotPaidAmt values it sets.
            Call SetInstallmentTot()

            Call SetTotalAmount()
            Call SetCheqDdDetails()

        Else
            MsgBox("Invalid Voucher Number.", MsgBoxStyle.Critical)
            txtReceiptNumber.Focus()
            cmShowFhcAmt = Nothing
            rdShowFhcAmt = Nothing
            cmShowFhcAmt2 = Nothing
            rdShowFhcAmt2 = Nothing

            cnDataBase.Close()
            Exit Sub
        End If

        cmShowFhcAmt = Nothing
        rdShowFhcAmt = Nothing
        cmShowFhcAmt2 = Nothing
        rdShowFhcAmt2 = Nothing

        tmpFlag = False
        Finally
            cnDataBase.Close()
        End Try
        ' An Exit Sub inside the Try leaves before this line, so subtotals are recomputed only
        ' after a complete load.
        Call setSubTotal()
    End Sub
    ''' <summary>
    ''' Runs down the grid adding column 11, or subtracting it for "C" rows. It writes a subtotal
    ''' into column 8 on the last row of each run of consecutive rows sharing the same column 7
    ''' group, and "**" on the rows before it. For example, groups A, A, B with amounts 100, 50
    ''' (type C) and 200 give "**", 50 and 200.
    ''' </summary>
    Private Sub setSubTotal()
        Dim bytCtr As Integer
        Dim TotalAmount As Double

        Dim ChargableAmount As Double
        TotalAmount = 0

        For bytCtr = 1 To Grid.Rows - 1
            ChargableAmount = CommonLibrary.DeformatNum(Trim(Grid.get_TextMatrix(bytCtr, 11)))

            If Trim(Grid.get_TextMatrix(bytCtr, 2)) = "C" Then
                TotalAmount = TotalAmount - ChargableAmount

            Else
                TotalAmount = TotalAmount + ChargableAmount
            End If

            If bytCtr = Grid.Rows - 1 Then
                Grid.set_TextMatrix(bytCtr, 8, CStr(TotalAmount))
                TotalAmount = 0
            Else
                ' Only adjacent rows are compared. The same group appearing in two separate runs
                ' gets two separate subtotals.
                If Trim(Grid.get_TextMatrix(bytCtr, 7)) = Trim(Grid.get_TextMatrix(bytCtr + 1, 7)) Then
                    Grid.set_TextMatrix(bytCtr, 8, "**")
                Else
                    Grid.set_TextMatrix(bytCtr, 8, CStr(TotalAmount))
                    TotalAmount = 0
                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' Recomputes the voucher's depositing amount from the grid: non-"C" rows minus "C" rows. Total
    ''' and balance add to the stored installment totals any new-installment amounts found while
    ''' adding a new voucher.
    ''' </summary>
    Private Sub SetTotalAmount()
        Dim NewInsAmt As Double
        Dim totalconsession As Double
        Dim ChargableAmount As Double
        Dim Diposting As Double

        Dim bytCtr As Integer
        totalconsession = 0
        NewInsAmt = 0
        Diposting = 0
        For bytCtr = 1 To Grid.Rows - 1
            ChargableAmount = CommonLibrary.DeformatNum(Trim(Grid.get_TextMatrix(bytCtr, 11)))

            If Trim(Grid.get_TextMatrix(bytCtr, 2)) = "C" Then
                totalconsession = totalconsession + ChargableAmount

            Else
                Diposting = Diposting + ChargableAmount
                ' Only when adding a new voucher are rows whose column 3 evaluates to 0 counted as
                ' extra chargeable amount. In display or modify mode NewInsAmt stays 0.
                If Val(Grid.get_TextMatrix(bytCtr, 3)) = 0 And byteOperation = GC__ADDNEW Then
                    NewInsAmt = NewInsAmt + ChargableAmount
                End If
            End If
        Next

        txtTotalAmt.Text = FormatNumber(TotChargableAmt + NewInsAmt, 2)
        txtDepositingAmt.Text = FormatNumber(Diposting - totalconsession, 2)
        ' Overwrites the total and balance that SetInstallmentTot just set, now including
        ' NewInsAmt.
        txtBallanceAmt.Text = FormatNumber(TotChargableAmt + NewInsAmt - TotalConcessionAmt - TotPaidAmt, 2)
        txtInWord.Text = CommonLibrary.NumWord(Diposting - totalconsession)
        ' ChalanAmt keeps the same net figure that is shown and spelled out in words.
        ChalanAmt = Diposting - totalconsession
        Call setSubTotal()

    End Sub
    ''' <summary>
    ''' Rebuilds the installment-range totals from grid column 4 and from per-fee-head paid and
    ''' concession lookups. It resets all four form-level totals first, so repeated calls do not
    ''' accumulate.
    ''' </summary>
    Private Sub SetInstallmentTot()
        Dim DoubleTotChargableAmt As Double
        Dim bytCtr As Integer
        TotalConcessionAmt = 0
        TotChargableAmt = 0
        TotPaidAmt = 0
        DipositingAmt = 0
        For bytCtr = 1 To Grid.Rows - 1
            DoubleTotChargableAmt = CDbl(Grid.get_TextMatrix(bytCtr, 4))
            If Trim(Grid.get_TextMatrix(bytCtr, 2)) = "C" Then
                TotalConcessionAmt = TotalConcessionAmt + Val(Grid.get_TextMatrix(bytCtr, 4))
            Else
                TotChargableAmt = TotChargableAmt + DoubleTotChargableAmt

            End If


            ' Paid Amount in Installment Tot 
            DoubleTotChargableAmt = DatabaseLibrary.GetPaidAmountOnFH(txtRegistrationNumber.Text, bytePartSeqNo, byteInstallmentNoFrom, byteInstallmentNoTo, byteV_TYPE, Grid.get_TextMatrix(bytCtr, 1), 0)
            ' Paid amounts on concession heads reduce the paid total. For other heads, the
            ' recorded concession for that head is also added to the concession total.
            If Trim(Grid.get_TextMatrix(bytCtr, 2)) = "C" Then
                TotPaidAmt = TotPaidAmt - DoubleTotChargableAmt
            Else

                TotPaidAmt = TotPaidAmt + DoubleTotChargableAmt
                DoubleTotChargableAmt = DatabaseLibrary.GetConcessionAmount(txtRegistrationNumber.Text, bytePartSeqNo, byteV_TYPE, byteInstallmentNoFrom, byteInstallmentNoTo, Grid.get_TextMatrix(bytCtr, 1), 0)
                TotalConcessionAmt = TotalConcessionAmt + DoubleTotChargableAmt
            End If
            ' Outside add-new mode, the grid's own net amount (column 11, "C" rows subtracted) is
            ' collected so it can be removed from the paid total.
            If byteOperation <> GC__ADDNEW Then
                DoubleTotChargableAmt = CommonLibrary.DeformatNum(Trim(Grid.get_TextMatrix(bytCtr, 11)))
                If Trim(Grid.get_TextMatrix(bytCtr, 2)) = "C" Then
                    DipositingAmt = DipositingAmt - DoubleTotChargableAmt
                Else
                    DipositingAmt = DipositingAmt + DoubleTotChargableAmt
                End If
            End If
        Next bytCtr
        ' The paid figure from the database already includes this voucher. For example, 1000 paid
        ' with a grid net of 300 shows 700 as previously deposited.
        If byteOperation <> GC__ADDNEW Then
            TotPaidAmt = TotPaidAmt - DipositingAmt
        End If
        txtTotalAmt.Text = FormatNumber(TotChargableAmt, 2)
        txtConsession.Text = FormatNumber(TotalConcessionAmt, 2)
        txtDepositedAmt.Text = FormatNumber(TotPaidAmt, 2)
        txtBallanceAmt.Text = FormatNumber(TotChargableAmt - TotalConcessionAmt - TotPaidAmt, 2)
    End Sub
    ''' <summary>
    ''' Clears the registration number before closing the form.
    ''' </summary>
    Private Sub ExitPoint()
        txtRegistrationNumber.Text = ""

        Me.Close()
    End Sub
    ''' <summary>
    ''' Only in modify mode, switches the cancelled-marker label between shown and hidden. Display
    ''' and add-new modes leave it unchanged.
    ''' </summary>
    Private Sub CancelVoucher()
        If byteOperation <> GC__MODIFY Then
            Exit Sub
        End If
        If lblCancelVoucher.Visible = True Then
            lblCancelVoucher.Visible = False
        Else
            lblCancelVoucher.Visible = True
        End If
    End Sub
End Class
