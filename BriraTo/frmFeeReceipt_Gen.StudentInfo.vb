' Loads a student's fee-receipt details for the current session by registration number and
' prepares the form for a new receipt. PrintInfo reads the student and part, finds the highest
' installment already covered by an open voucher, and fills both installment combos from the
' installments after it. It then fills the fee-head grid with chargeable and balance amounts for
' the chosen installment range. Form-level fields such as strCourseCode, bytePartSeqNo and the
' installment bounds are set here and then used by the grid lookups and the total routines called
' at the end.
Imports System.Data.OleDb
Partial Public Class frmFeeReceipt_Gen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InstallmentNo 0, the default, or the next unpaid installment prepares a new receipt. Any
    ''' other value locks the form to the open voucher whose installment range contains it.
    ''' </summary>
    Private Sub PrintInfo(ByVal RegNo As Long, Optional ByVal InstallmentNo As Byte = 0)
        Dim byteRegularFlg As Byte
        ' The connection is opened before the Try. An invalid registration still runs the Finally
        ' through Exit Sub, but it skips setSubTotal.
        Dim dbIntact As Object = New System.Data.OleDb.OleDbConnection
        Dim dbCommand As System.Data.OleDb.OleDbCommand
        Dim drIntact As System.Data.OleDb.OleDbDataReader
        Dim strSql As String
        Dim amt As Double
        Dim I As Integer
        dbIntact.ConnectionString = DatabaseLibrary.ConString
        dbIntact.Open()
        Try
        lblInsMsg.Text = ""

        ' The user's current "to" choice is read before cmbToInstallment is cleared below. A
        ' nonzero value is kept when the combo is refilled.
        byteInstallmentNoTo = 0
        If Not Trim(cmbToInstallment.Text) = "" Then
            byteInstallmentNoTo = DatabaseLibrary.GetInstallmentNoToDesc(byteSessionCode, byteV_TYPE, strCourseCode, bytePartSeqNo, Trim(cmbToInstallment.Text))
        End If
        txtStudentName.Text = ""
        txtFatherName.Text = ""
        txtCourse.Text = ""
        txtPart.Text = ""
        txtSection.Text = ""

        Grid.Clear()
        ' The grid has twelve columns. Columns 0–9 hold hidden working values, column 10 shows the
        ' left-aligned fee-head text and column 11 shows the right-aligned amount. Rows = 2 leaves
        ' the header plus one blank row for the loop to fill.
        Grid.FormatString = "SeqNo|FH_Code|FH_Type|AccountCode|||||||<Fee Heads|>Amount"
        Grid.Rows = 2
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 0
        Grid.ColWidth(5) = 0
        Grid.ColWidth(6) = 0
        Grid.ColWidth(7) = 0
        Grid.ColWidth(8) = 0
        Grid.ColWidth(9) = 0
        Grid.ColWidth(10) = 7800
        Grid.ColWidth(11) = 2000

        TxtTemp.Text = ""

        dbCommand = New System.Data.OleDb.OleDbCommand("Select StudentName,FatherName,CourseCode,Part_Seq_No,PartSection,EnrollmentType,IsExStudent,DOB From P_Student,P_StudentInPart Where P_StudentInPart.Registration_No=" & RegNo & " And P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=" & byteSessionCode & " ", dbIntact)
        drIntact = dbCommand.ExecuteReader
        If drIntact.Read Then
            txtStudentName.Text = drIntact.GetString(0)
            txtFatherName.Text = drIntact.GetString(1)
            dtDOB = drIntact.GetDateTime(7)
            strCourseCode = drIntact.GetString(2)
            txtCourse.Text = DatabaseLibrary.GetCourseDescToCourseCode(strCourseCode)
            bytePartSeqNo = drIntact.GetByte(3)
            txtPart.Text = DatabaseLibrary.GetPart(strCourseCode, bytePartSeqNo)
            txtSection.Text = drIntact.GetString(4)
            ' An enrollment type of "P" with IsExStudent "Y" is shown as "P-Ex". This combined
            ' label is also what selects the fee book below.
            lblRegularPrivate.Text = Trim(drIntact.GetString(5)) & IIf(Trim(drIntact.GetString(6)) = "Y", "-Ex", "")
            ' The book number and voucher serial are only generated when adding a new receipt.
            If byteOperation = GC__ADDNEW Then
                txtBookNo.Text = DatabaseLibrary.GetFeeBookNoOfCourse(strCourseCode, bytePartSeqNo, lblRegularPrivate.Text)
                txtVSrNo.Text = NewVSrNo(CByte(txtBookNo.Text))
            End If
        Else
            MsgBox("Invalid Registration Number.", MsgBoxStyle.Critical)
            txtRegistrationNumber.Focus()
            dbIntact.Close()
            Exit Sub
        End If

        dbCommand = Nothing
        drIntact = Nothing

        ' byteRegularFlg is reused here as the last installment already covered by an open
        ' voucher. With open vouchers ending at 1 and 2 it becomes 2. With no vouchers, Max
        ' returns NULL and it stays 0.
        dbCommand = New OleDbCommand("Select Max(Installment_NoTo) From P_FeeVoucher Where SessionCode=" & byteSessionCode & " And V_Type=" & byteV_TYPE & " And Registration_No=" & RegNo & " And Flag='O'", dbIntact)
        drIntact = dbCommand.ExecuteReader
        byteRegularFlg = 0
        If drIntact.Read Then
            If drIntact.IsDBNull(0) Then
                byteRegularFlg = 0
            Else
                byteRegularFlg = drIntact.GetByte(0)
            End If
        End If

        dbCommand = Nothing
        drIntact = Nothing
        ' Only installments after the last covered one are offered as the "to" installment.
        ' NextInstallmentNo becomes the first of them because of the ordering.
        dbCommand = New OleDbCommand("Select Distinct Installment_No From P_Installment Where SessionCode=" & byteSessionCode & " And V_Type=" & byteV_TYPE & " And CourseCode=? And Part_Seq_No=" & bytePartSeqNo & " And Installment_No > " & byteRegularFlg & " Order By Installment_No ", dbIntact)
        dbCommand.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(strCourseCode)))
        drIntact = dbCommand.ExecuteReader
        NextInstallmentNo = 0
        cmbToInstallment.Items.Clear()
        Do While drIntact.Read
            cmbToInstallment.Items.Add(DatabaseLibrary.GetInstallmentDescToNo(byteSessionCode, byteV_TYPE, strCourseCode, bytePartSeqNo, drIntact.GetByte(0)))
            If NextInstallmentNo = 0 Then NextInstallmentNo = drIntact.GetByte(0)
        Loop
        dbCommand = Nothing
        drIntact = Nothing

        ' If every installment is already covered, NextInstallmentNo stays 0 and the "from" combo
        ' lists all installments. Otherwise it lists installments up to the next one. For example,
        ' with installments 1–4 and 2 covered, "to" offers 3 and 4, "from" offers 1–3, and the
        ' next installment is 3.
        If NextInstallmentNo = 0 Then
            dbCommand = New OleDbCommand("Select Distinct Installment_No From P_Installment Where SessionCode=" & byteSessionCode & " And V_Type=" & byteV_TYPE & " And CourseCode=? And Part_Seq_No=" & bytePartSeqNo & "  Order By Installment_No ", dbIntact)
            dbCommand.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(strCourseCode)))
        Else
            dbCommand = New OleDbCommand("Select Distinct Installment_No From P_Installment Where SessionCode=" & byteSessionCode & " And V_Type=" & byteV_TYPE & " And CourseCode=? And Part_Seq_No=" & bytePartSeqNo & " And Installment_No <=" & NextInstallmentNo & " Order By Installment_No ", dbIntact)
            dbCommand.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(strCourseCode)))
        End If
        drIntact = dbCommand.ExecuteReader
        cmbInstallment.Items.Clear()
        Do While drIntact.Read
            cmbInstallment.Items.Add(DatabaseLibrary.GetInstallmentDescToNo(byteSessionCode, byteV_TYPE, strCourseCode, bytePartSeqNo, drIntact.GetByte(0)))
        Loop
        dbCommand = Nothing
        drIntact = Nothing

        ' tmpFlag is True only while a combo's text is assigned by code, and it is reset right
        ' after.
        If cmbToInstallment.Items.Count > 0 Then
            tmpFlag = True
            If byteInstallmentNoTo = 0 Then
                byteInstallmentNoTo = NextInstallmentNo
                cmbToInstallment.Text = DatabaseLibrary.GetInstallmentDescToNo(byteSessionCode, byteV_TYPE, strCourseCode, bytePartSeqNo, NextInstallmentNo)
            Else
                cmbToInstallment.Text = DatabaseLibrary.GetInstallmentDescToNo(byteSessionCode, byteV_TYPE, strCourseCode, bytePartSeqNo, byteInstallmentNoTo)
            End If
            tmpFlag = False
        End If

        tmpFlag = True
        cmbInstallment.Text = DatabaseLibrary.GetInstallmentDescToNo(byteSessionCode, byteV_TYPE, strCourseCode, bytePartSeqNo, NextInstallmentNo)
        tmpFlag = False
        byteInstallmentNoFrom = NextInstallmentNo
        byteOperation = GC__ADDNEW
        txtOperation.Text = "NEW"
        txtReceiptNumber.Text = lngNewVNo

        ' With no specific installment requested, the form stays editable.
        If InstallmentNo = NextInstallmentNo Or InstallmentNo = 0 Then
            cmbToInstallment.Enabled = True
            txtReceiptNumber.Enabled = True
            txtRegistrationNumber.Enabled = True
            lblInsMsg.Visible = False
        Else
            lblInsMsg.Visible = True
            lblInsMsg.Text = "Remaining Amount On:-"

            ' Finds the open voucher whose range covers the requested installment. Its from/to
            ' bounds replace the ones set above. If no voucher matches, the earlier bounds remain
            ' but the controls are still locked.
            dbCommand = New OleDbCommand("Select V_No,V_Date,Installment_No,Installment_NoTo From P_FeeVoucher Where V_Type=" & byteV_TYPE & " And SessionCode = " & byteSessionCode & " And Registration_No=" & RegNo & " And Installment_NoTo >=" & InstallmentNo & " And Installment_No <= " & InstallmentNo & "  And Flag='O'", dbIntact)
            drIntact = dbCommand.ExecuteReader
            If drIntact.Read Then
                byteInstallmentNoFrom = drIntact.GetByte(2)

                tmpFlag = True
                cmbInstallment.Text = DatabaseLibrary.GetInstallmentDescToNo(byteSessionCode, byteV_TYPE, strCourseCode, bytePartSeqNo, byteInstallmentNoFrom)
                tmpFlag = False

                byteInstallmentNoTo = drIntact.GetByte(3)
                strSql = DatabaseLibrary.GetInstallmentDescToNo(byteSessionCode, byteV_TYPE, strCourseCode, bytePartSeqNo, byteInstallmentNoTo)
                cmbToInstallment.Items.Clear()
                cmbToInstallment.Items.Add(strSql)
                tmpFlag = True
                cmbToInstallment.Text = strSql
                tmpFlag = False
            End If
            dbCommand = Nothing
            drIntact = Nothing
            cmbToInstallment.Enabled = False
            txtRegistrationNumber.Enabled = False
        End If

        ' Builds one grid row per fee head of this voucher type and session, in group order and
        ' then sequence order. Cells are written either directly through TextMatrix or by
        ' selecting Col/Row and assigning TxtTemp.Text. Columns 1 and 2 are read back through
        ' TextMatrix further down.
        dbCommand = New OleDbCommand("Select Sequence_No,FH_Code,GroupSeqNo,GroupTitle From P_FH_InVoucher Where V_Type=" & byteV_TYPE & " And SessionCode = " & byteSessionCode & " Order By GroupSeqNo,Sequence_No ", dbIntact)
        drIntact = dbCommand.ExecuteReader
        I = 1
        Do While drIntact.Read
            Grid.Col = 0
            Grid.Row = I
            Grid.Text = drIntact.GetByte(0)

            Grid.Col = 1
            Grid.Row = I
            TxtTemp.Text = drIntact.GetString(1)

            Grid.Col = 2
            Grid.Row = I
            TxtTemp.Text = DatabaseLibrary.GetFH_TypeToFH_Code(drIntact.GetString(1))

            ' Column 1, written just above, supplies the fee-head code for both chargeable-amount
            ' lookups over the current from/to range.
            Grid.TextMatrix(I, 3) = DatabaseLibrary.GetChargeableAmountExact(txtRegistrationNumber.Text, bytePartSeqNo, byteV_TYPE, byteInstallmentNoFrom, byteInstallmentNoTo, Grid.TextMatrix(I, 1), 0)
            Grid.TextMatrix(I, 4) = DatabaseLibrary.GetChargeableAmount(txtRegistrationNumber.Text, bytePartSeqNo, byteV_TYPE, byteInstallmentNoFrom, byteInstallmentNoTo, Grid.TextMatrix(I, 1), 0)

            Grid.Col = 7
            Grid.Row = I
            TxtTemp.Text = drIntact.GetString(3)

            Grid.Col = 10
            Grid.Row = I
            TxtTemp.Text = Trim(DatabaseLibrary.GetFH_DescToFH_Code(drIntact.GetString(1)))

            ' The balance is filled only when both installment combos have text.
            If Not Trim(cmbInstallment.Text) = "" And Not Trim(cmbToInstallment.Text) = "" Then
                Grid.Col = 11
                Grid.Row = I
                amt = DatabaseLibrary.GetBallanceAmount(RegNo, bytePartSeqNo, byteInstallmentNoFrom, byteInstallmentNoTo, byteV_TYPE, Grid.TextMatrix(I, 1), 0)
                ' For fee heads of type "C", column 4 is replaced by the balance plus the amount
                ' already paid on that head.
                If Trim(Grid.TextMatrix(I, 2)) = "C" Then
                    Grid.TextMatrix(I, 4) = amt + DatabaseLibrary.GetPaidAmountOnFH(RegNo, bytePartSeqNo, byteInstallmentNoFrom, byteInstallmentNoTo, byteV_TYPE, Grid.TextMatrix(I, 1), 0)
                End If
                TxtTemp.Text = amt
            End If

            ' Each row read adds one spare row, and the extra row is removed after the loop. For
            ' example, three fee heads grow Rows from 2 to 5, which ends at 4: the header plus
            ' three data rows. With no fee heads, only the header remains.
            Grid.Rows = Grid.Rows + 1
            I = I + 1
        Loop
        Grid.Rows = Grid.Rows - 1
        Grid.Col = 11
        ' The current row is moved to the first data row only if the grid has rows beyond the
        ' header.
        If Grid.Row > 0 Then Grid.Row = 1
        ' The totals are recomputed only after every row has its amounts.
        Call SetInstallmentTot()
        Call SetTotalAmount()

        ' byteRegularFlg is reused as a flag that becomes 1 when any row shows a balance in column
        ' 11. If it stays 0, the message changes to "No Any Due Amount On:-".
        byteRegularFlg = 0
        For I = 1 To Grid.Rows - 1
            If Not Trim(Grid.TextMatrix(I, 11)) = "" Then byteRegularFlg = 1
        Next
        If byteRegularFlg = 0 Then
            lblInsMsg.Text = "No Any Due Amount On:-"
        End If
        dbIntact.Close()
        Finally
            dbIntact.Close()
        End Try
        ' Runs after the Finally, so it is reached only when the method completes without the
        ' invalid-registration exit.
        Call setSubTotal()
    End Sub

End Class
