' Loads a saved fee voucher into the receipt form and keeps the form's totals in step with the
' fee-head grid. ShowVoucher checks display permission and reads the voucher header, the student's
' part record, the installment range and the detail lines. It fills the grid, then calls
' SetInstallmentTot, SetTotalAmount and SetCheqDdDetails, and finally setSubTotal.
' SetInstallmentTot has to run before SetTotalAmount, because SetTotalAmount reads
' TotChargableAmt, TotalConcessionAmt and TotPaidAmt, which SetInstallmentTot sets. Grid columns 2
' (head type, "C" for concession), 4 (chargeable), 7 (group), 8 (subtotal) and 11 (amount) are
' shared by all these routines.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Math
Imports BriraTo.CommonLibrary
Imports BriraTo.DatabaseLibrary

Partial Public Class frmFeeReceipt
    Inherits System.Windows.Forms.Form

#Region "Show Voucher"
    ''' <summary>
    ''' Finds the voucher by number and the form's current byteV_TYPE. On success the form switches
    ''' to MODIFY, or to DISPLAY when the lock rule below applies.
    ''' </summary>
    Private Sub ShowVoucher(ByVal VoucherNumber As Long)
        ' Perm.Display must be exactly "Y". Any other value stops the load before a connection is
        ' opened.
        If Not Perm.Display = "Y" Then
            MsgBox("You are not authorised to display the voucher.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim myCn As Object = New OleDbConnection
        Dim myCmd As OleDbCommand
        Dim RecordSet As OleDbDataReader
        Dim cmd As OleDbCommand
        Dim Rs As OleDbDataReader
        Dim row As String
        Dim i As Integer
        Dim AgainstInstallment As Byte
        myCn.ConnectionString = ConString
        Try
        myCn.Open()
        lblInsMsg.Visible = False
        tmpFlag = True
        ' Ordinals used below: 0 V_No, 2 V_Date, 3 SessionCode, 4 CourseCode, 5 Part_Seq_No, 6
        ' Registration_No, 7 Installment_No, 8 Installment_NoTo, 9 UserCode, 10 Flag, 11
        ' Narration, 12 BookNo, 13 VSrNo.
        myCmd = New OleDbCommand("Select V_No,V_Type,V_Date,SessionCode,CourseCode,Part_Seq_No,Registration_No," & _
                            "Installment_No,Installment_NoTo,UserCode,Flag,Narration,BookNo,VSrNo From P_FeeVoucher Where V_No=" & _
                            VoucherNumber & " And V_Type=" & byteV_TYPE & " ", myCn)
        Rs = myCmd.ExecuteReader
        If Rs.Read = True Then
            ' A found voucher opens for modification with its identifying fields and end
            ' installment locked, so the saved range and student cannot be changed.
            byteOperation = GC__MODIFY
            txtOperation.Text = "MODIFY"
            cmbToInstallment.Enabled = False
            txtReceiptNumber.Enabled = False
            txtRegistrationNumber.Enabled = False
            txtBookNo.Enabled = False
            txtVSrNo.Enabled = False
            txtBookNo.Text = Rs.GetInt16(12)
            txtVSrNo.Text = Rs.GetInt64(13)
            txtReceiptNumber.Text = Rs.GetInt64(0)

            dtVoucherDate.Text = Rs.GetDateTime(2)
            strUserCode = Rs.GetString(9)
            txtUser.Text = Trim(GetUserNameToCode(Rs.GetString(9))) & " (" & Trim(Rs.GetString(9)) & ")"
            txtNarration.Text = Trim(Rs.GetString(11))
            ' A Flag of "C" shows the cancelled label. CancelVoucher toggles the same label later.
            If Trim(Rs.GetString(10)) = "C" Then
                lblCancelVoucher.Visible = True
            Else
                lblCancelVoucher.Visible = False
            End If
            ' Any user other than ADMIN is limited to display when the voucher is dated on or
            ' before the admin lock date, or when another user created it. For example, a voucher
            ' by "U2" opened by "U1" becomes DISPLAY even if it is recent. The receipt number is
            ' then enabled again.
            If Trim(G__CURRENT_UID) <> "ADMIN" AndAlso (Rs.GetDateTime(2) <= G__ADMIN_LOCK_DATE Or Trim(G__CURRENT_UID) <> Trim(Rs.GetString(9))) Then
                byteOperation = GC__DISPLAY
                txtOperation.Text = "DISPLAY"
                txtReceiptNumber.Enabled = True
            End If
            byteSessionCode = Rs.GetByte(3)
            ' Joins the student with their part record for the voucher's registration number, part
            ' and session. Reader columns 4, 5 and 6 are section, enrollment type and ex-student
            ' flag.
            cmd = New OleDbCommand("Select StudentName,FatherName,CourseCode,Part_Seq_No,PartSection,EnrollmentType,IsExStudent From P_Student,P_StudentInPart Where " & _
                            "P_StudentInPart.Registration_No=" & Rs.GetInt64(6) & _
                            " And P_Student.Registration_No=P_StudentInPart.Registration_No And Part_Seq_No=" & Rs.GetByte(5) & _
                            " And P_StudentInPart.SessionCode=" & byteSessionCode, myCn)
            RecordSet = cmd.ExecuteReader
            If RecordSet.Read = True Then
                txtRegistrationNumber.Text = Rs.GetInt64(6)
                txtStudentName.Text = RecordSet.GetString(0)
                txtFatherName.Text = RecordSet.GetString(1)
                strCourseCode = Rs.GetString(4)
                txtCourse.Text = GetCourseDescToCourseCode(Rs.GetString(4))
                bytePartSeqNo = Rs.GetByte(5)
                txtPart.Text = GetPart(Rs.GetString(4), Rs.GetByte(5))
                txtSection.Text = RecordSet.GetString(4)
                ' For example, enrollment type "Regular" with IsExStudent "Y" gives "Regular-Ex".
                lblRegularPrivate.Text = Trim(RecordSet.GetString(5)) & IIf(Trim(RecordSet.GetString(6)) = "Y", "-Ex", "")
            Else
                MsgBox("Invalid Registration Number.", MsgBoxStyle.Critical)
                txtRegistrationNumber.Focus()
                myCn.Close()
                Exit Sub
            End If

            'Find out the last installment of P_FeeVoucher
            cmd = New OleDbCommand("Select Max(Installment_NoTo) From P_FeeVoucher Where SessionCode=" & byteSessionCode & " And V_Type=" & byteV_TYPE & " And Registration_No=" & Rs.GetInt64(6) & " And Flag='O'", myCn)
            RecordSet = cmd.ExecuteReader
            AgainstInstallment = 0
            If RecordSet.Read Then
                If RecordSet.IsDBNull(0) Then
                    AgainstInstallment = 0
                Else
                    AgainstInstallment = RecordSet.GetByte(0)
                End If
            End If
            cmd = Nothing
            RecordSet = Nothing

            'Find out the next installment after last voucher
            cmd = New OleDbCommand("Select Installment_No From P_Installment Where SessionCode=" & byteSessionCode & " And V_Type=" & byteV_TYPE & " And CourseCode=? And Part_Seq_No=" & bytePartSeqNo & " And Installment_No > " & AgainstInstallment & " Order By Installment_No ", myCn)
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strCourseCode)))
            RecordSet = cmd.ExecuteReader
            NextInstallmentNo = 0
            If RecordSet.Read Then
                NextInstallmentNo = RecordSet.GetByte(0)
            End If
            cmd = Nothing
            RecordSet = Nothing

            'Populating the installment From Combo Box
            If NextInstallmentNo = 0 Then
                cmd = New OleDbCommand("Select Installment_No From P_Installment Where SessionCode=" & byteSessionCode & " And V_Type=" & byteV_TYPE & " And CourseCode=? And Part_Seq_No=" & bytePartSeqNo & "  Order By Installment_No ", myCn)
                cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strCourseCode)))
            Else
                cmd = New OleDbCommand("Select Installment_No From P_Installment Where SessionCode=" & byteSessionCode & " And V_Type=" & byteV_TYPE & " And CourseCode=? And Part_Seq_No=" & bytePartSeqNo & " And Installment_No <=" & NextInstallmentNo & " Order By Installment_No ", myCn)
                cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strCourseCode)))
            End If
            RecordSet = cmd.ExecuteReader
            cmbInstallment.Items.Clear()
            While RecordSet.Read
                cmbInstallment.Items.Add(GetInstallmentDescToNo(byteSessionCode, byteV_TYPE, strCourseCode, bytePartSeqNo, RecordSet.GetByte(0)))
            End While
            cmd = Nothing
            RecordSet = Nothing

            'Populating the installment To Combo Box
            cmbToInstallment.Items.Clear()
            row = GetInstallmentDescToNo(byteSessionCode, byteV_TYPE, strCourseCode, bytePartSeqNo, Rs.GetByte(8))
            cmbToInstallment.Items.Add(row)
            cmbToInstallment.Text = row
            byteInstallmentNoTo = Rs.GetByte(8)

            'For the setting the installment From
            row = GetInstallmentDescToNo(byteSessionCode, byteV_TYPE, strCourseCode, bytePartSeqNo, Rs.GetByte(7))
            byteInstallmentNoFrom = Rs.GetByte(7)
            cmbInstallment.Text = row
            'Populating the Grid with the saved data
            Grid.Clear()
            ' Defines twelve columns. Columns 0 to 9 are hidden by zero width, leaving only the
            ' fee head description and the amount visible. The < and > prefixes set left and right
            ' alignment.
            Grid.FormatString = "SeqNo|FH_Code|FH_Type|AccountCode|||||||<Fee Heads|>Amount"
            Grid.Rows = 2
            Grid.set_ColWidth(0, 0)
            Grid.set_ColWidth(1, 0)
            Grid.set_ColWidth(2, 0)
            Grid.set_ColWidth(3, 0)
            Grid.set_ColWidth(4, 0)
            Grid.set_ColWidth(5, 0)
            Grid.set_ColWidth(6, 0)
            Grid.set_ColWidth(7, 0)
            Grid.set_ColWidth(8, 0)
            Grid.set_ColWidth(9, 0)
            Grid.set_ColWidth(10, 7800)
            Grid.set_ColWidth(11, 2000)
            TxtTemp.Text = ""
            cmd = New OleDbCommand("Select Seq_No,FH_Code,Amt_Deposited From P_FeeVoucherDetails Where V_Type=" & byteV_TYPE & " And V_No=" & VoucherNumber & " Order By Seq_No ", myCn)
            RecordSet = cmd.ExecuteReader
            ' Row 0 is the header, so data starts at row 1. Each read adds one spare row, and the
            ' spare is removed after the loop. For example, three detail lines take Rows from 2 to
            ' 5, then trim it to 4.
            i = 1
            While RecordSet.Read
                Grid.Col = 0 : Grid.Row = i : Grid.Text = RecordSet.GetByte(0)
                Grid.Col = 1 : Grid.Row = i : TxtTemp.Text = RecordSet.GetString(1)
                Grid.Col = 2 : Grid.Row = i : TxtTemp.Text = GetFH_TypeToFH_Code(RecordSet.GetString(1))
                ' Column 4 gets the chargeable amount for this head over the From..To installment
                ' range. For concession heads the concession amount is then subtracted from it.
                Grid.set_TextMatrix(i, 4, GetChargeableAmount(txtRegistrationNumber.Text, bytePartSeqNo, byteV_TYPE, byteInstallmentNoFrom, byteInstallmentNoTo, Grid.get_TextMatrix(i, 1), 0))
                Grid.Col = 7 : Grid.Row = i : TxtTemp.Text = GetFH_Group(byteV_TYPE, RecordSet.GetString(1), byteSessionCode)
                If Trim(Grid.get_TextMatrix(i, 2)) = "C" Then
                    Grid.set_TextMatrix(i, 4, Val(Grid.get_TextMatrix(i, 4) - GetConcessionAmount(txtRegistrationNumber.Text, bytePartSeqNo, byteV_TYPE, byteInstallmentNoFrom, byteInstallmentNoTo, Grid.get_TextMatrix(i, 1), 0)))
                End If
                Grid.Col = 10 : Grid.Row = i : TxtTemp.Text = GetFH_DescToFH_Code(RecordSet.GetString(1))
                Grid.Col = 11 : Grid.Row = i : TxtTemp.Text = RecordSet.GetDouble(2)
                Grid.Rows = Grid.Rows + 1
                i = i + 1
            End While
            Grid.Rows = Grid.Rows - 1
            Grid.Col = 11 : Grid.Row = 1
            ' Order matters here: installment totals first, then the voucher totals that build on
            ' them.
            SetInstallmentTot()
            SetTotalAmount()
            SetCheqDdDetails()
        Else
            ' No header row matched. The connection is closed here and again by Finally.
            MsgBox("Invalid Voucher Number.", MsgBoxStyle.Critical)
            txtReceiptNumber.Focus()
            cmd = Nothing
            RecordSet = Nothing
            myCmd = Nothing
            Rs = Nothing
            myCn.Close()
            Exit Sub
        End If
        cmd = Nothing
        RecordSet = Nothing
        myCmd = Nothing
        Rs = Nothing
        tmpFlag = False
        myCn.Close()
        ' Reads only the grid, so it can run after the connection is closed.
        setSubTotal()
        Finally
            ' Runs on every exit path, including the early ones that already closed the
            ' connection. Closing an already closed OleDbConnection does nothing.
            myCn.Close()
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Walks the grid keeping a running sum per fee-head group (column 7), with concession rows
    ''' subtracted. The row that ends a group, where the next row's group differs or it is the last
    ''' row, gets the sum in column 8. Earlier rows in the group get "**". For example, groups A, A,
    ''' B with 100, 50 (concession), 30 give "**", 50, 30.
    ''' </summary>
    Private Sub setSubTotal()
        Dim amount As Double
        Dim Sum As Double
        Dim i As Integer
        Sum = 0
        For i = 1 To Grid.Rows - 1
            amount = DeformatNum(Trim(Grid.get_TextMatrix(i, 11)))
            If Trim(Grid.get_TextMatrix(i, 2)) = "C" Then
                Sum = Sum - amount
            Else
                Sum = Sum + amount
            End If
            If i = Grid.Rows - 1 Then
                Grid.set_TextMatrix(i, 8, Sum)
                Sum = 0
            Else
                If Trim(Grid.get_TextMatrix(i, 7)) = Trim(Grid.get_TextMatrix(i + 1, 7)) Then
                    Grid.set_TextMatrix(i, 8, "**")
                Else
                    Grid.set_TextMatrix(i, 8, Sum)
                    Sum = 0
                End If
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Splits the column 11 amounts into concession totals and other totals. The net deposit is the
    ''' non-concession total minus the concession total. In ADDNEW mode, non-concession rows whose
    ''' column 3 value is 0 also count as excess and raise the total and balance. It relies on
    ''' totals set by SetInstallmentTot.
    ''' </summary>
    Private Sub SetTotalAmount()
        Dim Amt As Double
        Dim TotAmt As Double
        Dim TotDepositingAmt As Double
        Dim i As Integer
        Dim TotExceedAmt As Double
        TotAmt = 0
        TotDepositingAmt = 0
        TotExceedAmt = 0

        For i = 1 To Grid.Rows - 1
            Amt = DeformatNum(Trim(Grid.get_TextMatrix(i, 11)))
            If Trim(Grid.get_TextMatrix(i, 2)) = "C" Then
                TotAmt = TotAmt + Amt
            Else
                TotDepositingAmt = TotDepositingAmt + Amt
                If Val(Grid.get_TextMatrix(i, 3)) = 0 And byteOperation = GC__ADDNEW Then
                    TotExceedAmt = TotExceedAmt + Amt
                End If
            End If
        Next i
        txtTotalAmt.Text = FormatNumber(TotChargableAmt + TotExceedAmt, 2)
        'Actual Depositing Amount (Depositing Amt)
        txtDepositingAmt.Text = FormatNumber(TotDepositingAmt - TotAmt, 2)
        'For setting the account amount remaining
        txtBallanceAmt.Text = FormatNumber(TotChargableAmt + TotExceedAmt - TotalConcessionAmt - TotPaidAmt, 2)

        ' Uses the same net figure for the words and for ChalanAmt. For example, 1000 on heads
        ' with 200 of concession gives 800.
        txtInWord.Text = NumWord(TotDepositingAmt - TotAmt)
        ChalanAmt = TotDepositingAmt - TotAmt
        setSubTotal()
    End Sub

    ''' <summary>
    ''' Resets the form-level totals and rebuilds them from the grid. Non-concession rows add column
    ''' 4 to the chargeable total, add their paid amount and add their head's concession. Concession
    ''' rows add column 4 to the concession total and subtract their paid amount.
    ''' </summary>
    Private Sub SetInstallmentTot()
        Dim myAmt As Double
        Dim i As Integer
        TotalConcessionAmt = 0
        TotChargableAmt = 0
        TotPaidAmt = 0
        DipositingAmt = 0

        For i = 1 To Grid.Rows - 1
            myAmt = Grid.get_TextMatrix(i, 4)
            If Trim(Grid.get_TextMatrix(i, 2)) = "C" Then
                TotalConcessionAmt = TotalConcessionAmt + Val(Grid.get_TextMatrix(i, 4))
            Else
                TotChargableAmt = TotChargableAmt + myAmt
            End If

            myAmt = GetPaidAmountOnFH(txtRegistrationNumber.Text, bytePartSeqNo, byteInstallmentNoFrom, byteInstallmentNoTo, byteV_TYPE, Grid.get_TextMatrix(i, 1), 0)
            If Trim(Grid.get_TextMatrix(i, 2)) = "C" Then
                'For deducting the concession amount which is already deposited
                TotPaidAmt = TotPaidAmt - myAmt
            Else
                'For adding the chargeable amount which is already deposited
                TotPaidAmt = TotPaidAmt + myAmt
                myAmt = GetConcessionAmount(txtRegistrationNumber.Text, bytePartSeqNo, byteV_TYPE, byteInstallmentNoFrom, byteInstallmentNoTo, Grid.get_TextMatrix(i, 1), 0)
                TotalConcessionAmt = TotalConcessionAmt + myAmt
            End If
            ' Outside ADDNEW, this voucher's own column 11 amounts are netted so that they can be
            ' taken back off the paid total below.
            If byteOperation <> GC__ADDNEW Then
                myAmt = DeformatNum(Trim(Grid.get_TextMatrix(i, 11)))
                If Trim(Grid.get_TextMatrix(i, 2)) = "C" Then
                    'For deducting the Depositing concession amount
                    DipositingAmt = DipositingAmt - myAmt
                Else
                    'For adding the Dipositing chargeable amount
                    DipositingAmt = DipositingAmt + myAmt
                End If
            End If
        Next i

        ' For example, a charge of 1000 with 600 paid, all of it on this voucher, shows as 0 paid
        ' while modifying. The balance then stays 1000 less concession.
        If byteOperation <> GC__ADDNEW Then
            'This is required for subtracting the total ammount which is being modified
            TotPaidAmt = TotPaidAmt - DipositingAmt
        End If
        txtTotalAmt.Text = FormatNumber(TotChargableAmt, 2)
        txtConsession.Text = FormatNumber(TotalConcessionAmt, 2)
        txtDepositedAmt.Text = FormatNumber(TotPaidAmt, 2)
        txtBallanceAmt.Text = FormatNumber(TotChargableAmt - TotalConcessionAmt - TotPaidAmt, 2)

    End Sub
    ''' <summary>
    ''' Clears the registration number before the form closes.
    ''' </summary>
    Private Sub ExitPoint()
        txtRegistrationNumber.Text = ""
        Me.Close()
    End Sub
    ''' <summary>
    ''' Toggles the cancelled label only in MODIFY mode. Display and new vouchers are left
    ''' unchanged.
    ''' </summary>
    Private Sub CancelVoucher()
        If byteOperation = GC__MODIFY Then
            If lblCancelVoucher.Visible = True Then
                lblCancelVoucher.Visible = False
            Else
                lblCancelVoucher.Visible = True
            End If
        End If
    End Sub
End Class
