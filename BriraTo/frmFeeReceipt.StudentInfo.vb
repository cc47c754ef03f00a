' Fills the fee receipt form for one registration number: it loads the student's details, works
' out which installments are still open from earlier vouchers, fills both installment combos, and
' builds one grid row per fee head with its chargeable and balance amounts. A single OleDb
' connection is opened first, and every query runs on it in sequence; each reader is closed before
' the next command runs. Results go into form-level fields such as strCourseCode, bytePartSeqNo,
' byteInstallmentNoFrom and byteInstallmentNoTo, which later queries and the fee-head amount calls
' in turn read.
Imports System.Data.OleDb
Partial Public Class frmFeeReceipt
    Inherits System.Windows.Forms.Form

#Region "Global Variables"

#End Region

    ''' <summary>
    ''' InstallmentNo 0 means "start at the next unpaid installment"; any other value reopens the
    ''' voucher that covered that installment.
    ''' </summary>
    Private Sub PrintInfo(ByVal RegNo As Long, Optional ByVal InstallmentNo As Byte = 0)
        Dim NxtInsNo As Byte
        Dim cmd As OleDbCommand
        Dim dblBlAmount As Double
        Dim Reader As OleDbDataReader = Nothing
        Dim intGridRow As Integer
        Dim objCon As New OleDbConnection

        objCon.ConnectionString = ConString
        objCon.Open()
        Try
        lblInsMsg.Text = ""

        ' Reset first, so a target installment is kept only when the combo already holds text, for
        ' example when the same student is loaded again.
        byteInstallmentNoTo = 0

        If Trim(cmbToInstallment.Text) <> "" Then
            byteInstallmentNoTo = GetInstallmentNoToDesc(byteSessionCode, byteV_TYPE, strCourseCode, bytePartSeqNo, Trim(cmbToInstallment.Text))
        End If

        txtStudentName.Text = ""
        txtFatherName.Text = ""
        txtCourse.Text = ""
        txtPart.Text = ""
        txtSection.Text = ""

        Grid.Clear()
        ' Columns 0 to 9 hold hidden working values (their widths are set to 0 below); only the
        ' fee-head description in column 10 and the amount in column 11 are shown.
        Grid.FormatString = "SeqNo|FH_Code|FH_Type|AccountCode|||||||<Fee Heads|>Amount"

        ' Rows = 2 gives a header plus one empty row; each fee head read later adds a row, and the
        ' surplus one is removed after the loop.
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

        cmd = New OleDbCommand("Select StudentName,FatherName,CourseCode,Part_Seq_No,PartSection,EnrollmentType,IsExStudent,DOB From P_Student,P_StudentInPart Where P_StudentInPart.Registration_No=" & RegNo & " And P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=" & byteSessionCode & " ", objCon)
        Reader = cmd.ExecuteReader

        If Reader.Read Then
            txtStudentName.Text = Reader.GetString(0)
            txtFatherName.Text = Reader.GetString(1)
            dtDOB = Reader.GetDateTime(7)

            strCourseCode = Reader.GetString(2)
            txtCourse.Text = GetCourseDescToCourseCode(strCourseCode)

            bytePartSeqNo = Reader.GetByte(3)
            txtPart.Text = GetPart(strCourseCode, bytePartSeqNo)
            txtSection.Text = Reader.GetString(4)
            ' For example, an enrollment type followed by "-Ex" when IsExStudent is "Y"; this
            ' combined text is also passed on when the fee book number is looked up.
            lblRegularPrivate.Text = Trim(Reader.GetString(5)) & IIf(Trim(Reader.GetString(6)) = "Y", "-Ex", "")

            ' The book number and voucher serial number are fetched only if the form was already
            ' in add-new mode; byteOperation is forced to add-new further down in either case.
            If byteOperation = GC__ADDNEW Then
                txtBookNo.Text = GetFeeBookNoOfCourse(strCourseCode, bytePartSeqNo, lblRegularPrivate.Text)
                txtVSrNo.Text = NewVSrNo(CByte(txtBookNo.Text))
            End If
        Else
            ' Exit Sub still runs the Finally block, which closes the reader and the connection,
            ' but it skips the setSubTotal call at the end.
            MsgBox("Invalid Registration Number.", MsgBoxStyle.Critical)
            txtRegistrationNumber.Focus()
            objCon.Close()
            Exit Sub
        End If
        cmd = Nothing
        Reader.Close()
        Reader = Nothing

        ' This is the highest installment already covered by an open voucher ('O'); it stays 0
        ' when the student has none.
        cmd = New OleDbCommand("Select Max(Installment_NoTo) From P_FeeVoucher Where SessionCode=" & byteSessionCode & " And V_Type=" & byteV_TYPE & " And Registration_No=" & RegNo & " And Flag='O'", objCon)
        Reader = cmd.ExecuteReader
        NxtInsNo = 0
        If Reader.Read Then
            If Reader.IsDBNull(0) = True Then
                NxtInsNo = 0
            Else
                NxtInsNo = Reader.GetByte(0)
            End If
        End If

        cmd = Nothing
        Reader.Close()
        Reader = Nothing
        ' Example: if vouchers reach installment 2 and the course has installments 1 to 5, the
        ' "to" combo lists 3, 4 and 5, and NextInstallmentNo becomes 3, the first row of the
        ' ordered result.
        cmd = New OleDbCommand("Select Distinct Installment_No From P_Installment Where SessionCode=" & byteSessionCode & " And V_Type=" & byteV_TYPE & " And CourseCode=? And Part_Seq_No=" & bytePartSeqNo & " And Installment_No > " & NxtInsNo & " Order By Installment_No ", objCon)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strCourseCode)))
        Reader = cmd.ExecuteReader
        NextInstallmentNo = 0

        cmbToInstallment.Items.Clear()
        Do While Reader.Read
            cmbToInstallment.Items.Add(GetInstallmentDescToNo(byteSessionCode, byteV_TYPE, strCourseCode, bytePartSeqNo, Reader.GetByte(0)))

            If NextInstallmentNo = 0 Then
                NextInstallmentNo = Reader.GetByte(0)
            End If
        Loop
        cmd = Nothing
        Reader.Close()
        Reader = Nothing

        ' When nothing is left unpaid, NextInstallmentNo stays 0 and the "from" combo lists every
        ' installment; otherwise it lists installments up to the next one, for example 1, 2 and 3.
        If NextInstallmentNo = 0 Then
            cmd = New OleDbCommand("Select Distinct Installment_No From P_Installment Where SessionCode=" & byteSessionCode & " And V_Type=" & byteV_TYPE & " And CourseCode=? And Part_Seq_No=" & bytePartSeqNo & "  Order By Installment_No ", objCon)
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strCourseCode)))
        Else
            cmd = New OleDbCommand("Select Distinct Installment_No From P_Installment Where SessionCode=" & byteSessionCode & " And V_Type=" & byteV_TYPE & " And CourseCode=? And Part_Seq_No=" & bytePartSeqNo & " And Installment_No <=" & NextInstallmentNo & " Order By Installment_No ", objCon)
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strCourseCode)))
        End If

        Reader = cmd.ExecuteReader
        cmbInstallment.Items.Clear()
        Do While Reader.Read
            cmbInstallment.Items.Add(GetInstallmentDescToNo(byteSessionCode, byteV_TYPE, strCourseCode, bytePartSeqNo, Reader.GetByte(0)))
        Loop
        cmd = Nothing
        Reader.Close()
        Reader = Nothing

        If cmbToInstallment.Items.Count > 0 Then
            ' tmpFlag is True only while the combo text is being set in code, and is cleared right
            ' after each assignment.
            tmpFlag = True
            If byteInstallmentNoTo = 0 Then
                byteInstallmentNoTo = NextInstallmentNo
                cmbToInstallment.Text = GetInstallmentDescToNo(byteSessionCode, byteV_TYPE, strCourseCode, bytePartSeqNo, NextInstallmentNo)
            Else
                cmbToInstallment.Text = GetInstallmentDescToNo(byteSessionCode, byteV_TYPE, strCourseCode, bytePartSeqNo, byteInstallmentNoTo)
            End If
            tmpFlag = False
        End If

        tmpFlag = True
        cmbInstallment.Text = GetInstallmentDescToNo(byteSessionCode, byteV_TYPE, strCourseCode, bytePartSeqNo, NextInstallmentNo)
        tmpFlag = False
        ' The range starts at the next unpaid installment unless the voucher lookup below replaces
        ' it.
        byteInstallmentNoFrom = NextInstallmentNo

        byteOperation = GC__ADDNEW
        txtOperation.Text = "NEW"
        txtReceiptNumber.Text = lngNewVNo

        ' Fresh entry: the user may widen the range. Otherwise the range is locked to an existing
        ' voucher.
        If (InstallmentNo = NextInstallmentNo) Or InstallmentNo = 0 Then
            cmbToInstallment.Enabled = True
            txtReceiptNumber.Enabled = True
            txtRegistrationNumber.Enabled = True

            lblInsMsg.Visible = False
        Else

            lblInsMsg.Visible = True
            lblInsMsg.Text = "Remaining Amount On:-"

            ' This finds the open voucher whose range contains the requested installment. For
            ' example, InstallmentNo 2 matches a voucher for 1 to 3, so From becomes 1 and To
            ' becomes 3, and the "to" combo is reduced to that single entry.
            cmd = New OleDbCommand("Select V_No,V_Date,Installment_No,Installment_NoTo From P_FeeVoucher Where V_Type=" & byteV_TYPE & " And SessionCode = " & byteSessionCode & " And Registration_No=" & RegNo & " And Installment_NoTo >=" & InstallmentNo & " And Installment_No <= " & InstallmentNo & "  And Flag='O'", objCon)
            Reader = cmd.ExecuteReader

            If Reader.Read Then
                byteInstallmentNoFrom = Reader.GetByte(2)

                tmpFlag = True
                cmbInstallment.Text = GetInstallmentDescToNo(byteSessionCode, byteV_TYPE, strCourseCode, bytePartSeqNo, byteInstallmentNoFrom)
                tmpFlag = False

                byteInstallmentNoTo = Reader.GetByte(3)
                Dim MyStr As String = GetInstallmentDescToNo(byteSessionCode, byteV_TYPE, strCourseCode, bytePartSeqNo, byteInstallmentNoTo)
                cmbToInstallment.Items.Clear()
                cmbToInstallment.Items.Add(MyStr)
                tmpFlag = True
                cmbToInstallment.Text = MyStr
                tmpFlag = False
            End If

            cmd = Nothing
            Reader.Close()
            Reader = Nothing
            cmbToInstallment.Enabled = False
            txtRegistrationNumber.Enabled = False
        End If

        cmd = New OleDbCommand("Select Sequence_No,FH_Code,GroupSeqNo,GroupTitle From P_FH_InVoucher Where V_Type=" & byteV_TYPE & " And SessionCode = " & byteSessionCode & " Order By GroupSeqNo,Sequence_No ", objCon)
        Reader = cmd.ExecuteReader
        intGridRow = 1
        While Reader.Read
            ' Col and Row are set before each TxtTemp assignment so that the value belongs to this
            ' cell; columns 1 and 2 are read back through TextMatrix later in the same iteration.
            Grid.Col = 0
            Grid.Row = intGridRow
            Grid.Text = Reader.GetByte(0)             'Sequence No

            Grid.Col = 1
            Grid.Row = intGridRow
            TxtTemp.Text = Reader.GetString(1)       ' FH_Code

            Grid.Col = 2
            Grid.Row = intGridRow
            TxtTemp.Text = GetFH_TypeToFH_Code(Reader.GetString(1))

            ' Columns 3 and 4 take the exact and the ordinary chargeable amount for this fee head
            ' across the whole From..To range.
            Grid.TextMatrix(intGridRow, 3) = GetChargeableAmountExact(CLng(txtRegistrationNumber.Text), bytePartSeqNo, byteV_TYPE, byteInstallmentNoFrom, byteInstallmentNoTo, Grid.TextMatrix(intGridRow, 1), 0)
            Grid.TextMatrix(intGridRow, 4) = GetChargeableAmount(CLng(txtRegistrationNumber.Text), bytePartSeqNo, byteV_TYPE, byteInstallmentNoFrom, byteInstallmentNoTo, Grid.TextMatrix(intGridRow, 1), 0)

            Grid.Col = 7
            Grid.Row = intGridRow
            TxtTemp.Text = Reader.GetString(3)      ' Group Title

            Grid.Col = 10
            Grid.Row = intGridRow
            TxtTemp.Text = Trim(GetFH_DescToFH_Code(Reader.GetString(1)))


            ' Balances are computed only when both ends of the range are chosen; otherwise column
            ' 11 stays empty for the row.
            If (Trim(cmbInstallment.Text) <> "") And (Trim(cmbToInstallment.Text) <> "") Then
                Grid.Col = 11
                Grid.Row = intGridRow
                dblBlAmount = GetBallanceAmount(RegNo, bytePartSeqNo, byteInstallmentNoFrom, byteInstallmentNoTo, byteV_TYPE, Grid.TextMatrix(intGridRow, 1), 0)
                ' For fee heads of type "C", column 4 is replaced by balance plus amount already
                ' paid, so it shows the full charge rather than the lookup value.
                If Trim(Grid.TextMatrix(intGridRow, 2)) = "C" Then
                    Grid.TextMatrix(intGridRow, 4) = dblBlAmount + GetPaidAmountOnFH(RegNo, bytePartSeqNo, byteInstallmentNoFrom, byteInstallmentNoTo, byteV_TYPE, Grid.TextMatrix(intGridRow, 1), 0)
                End If
                TxtTemp.Text = dblBlAmount
            End If

            Grid.Rows = Grid.Rows + 1
            intGridRow = intGridRow + 1
        End While
        Reader.Close()
        ' This drops the extra empty row, so k fee heads leave k+1 rows including the header; with
        ' no fee heads, only the header row remains.
        Grid.Rows = Grid.Rows - 1

        Grid.Col = 11
        If Grid.Row > 0 Then Grid.Row = 1
        Call SetInstallmentTot()
        Call SetTotalAmount()

        ' NxtInsNo is reused here as a flag: it becomes 1 if any row has a balance in column 11.
        NxtInsNo = 0

        For intGridRow = 1 To Grid.Rows - 1
            If Trim(Grid.TextMatrix(intGridRow, 11)) <> "" Then
                NxtInsNo = 1
            End If
        Next

        If NxtInsNo = 0 Then
            ' This text replaces the "Remaining Amount On" text set earlier when no row carries a
            ' balance.
            lblInsMsg.Text = "No Any Due Amount On:-"
        End If

        objCon.Close()
        Finally
            ' Reader is Nothing after a normal close, so only a reader left open by an early exit
            ' or an exception is closed here.
            If Reader IsNot Nothing Then Reader.Close()
            objCon.Close()
        End Try
        Call setSubTotal()
    End Sub

End Class
