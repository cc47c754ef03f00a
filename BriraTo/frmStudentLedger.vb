' Shows and prints a per-session ledger for one student. The user picks a session and types a
' registration number; leaving the number box looks the student up and fills the name, father's
' name and class, and Show prints the ledger. The print document calls PD_PrintPage once per page.
' On its first call it opens one connection with three readers: fee vouchers, receipt voucher
' lines, and refund rows printed as payments. It keeps those readers, the running totals, the pen
' position and the current section in fields between calls. The course code and part number found
' by the lookup feed the installment column, and the setup panel stores the margin and page length
' settings that PrintReport reads.
Imports System.Data.OleDb
Imports System.Drawing.Text
Imports System.Drawing.Printing
Public Class frmStudentLedger
    Dim dtFromDate As Date
    Dim dtToDate As Date
    Private Page As Int64
    Private MyFont As Font
    Private MyTempFont As Font
    ''' <summary>
    ''' IsReportHeader makes the next PrintPage call open the queries and draw the title block.
    ''' IsPageHeader makes the current section redraw its heading; it is set after every page break
    ''' and every change of section.
    ''' </summary>
    Private IsReportHeader, IsPageHeader, IsReportFooter, IsPageFooter As Boolean
    ''' <summary>
    ''' YCo_ordinate is the running vertical pen position, carried from one PrintPage call to the
    ''' next. HeightOfNextLine is the body font's line height, measured once and used in every check
    ''' of whether content fits.
    ''' </summary>
    Private LinePerPage, YCo_ordinate, LeftMarg, RightMarg, HeightOfNextLine As Single
    ''' <summary>
    ''' Both alignments are set in PrintReport before printing starts: RightAline to Far and
    ''' CentreAline to Center.
    ''' </summary>
    Private RightAline As New StringFormat
    Private CentreAline As New StringFormat
    ''' <summary>
    ''' RepSection is 1 for fee receipts, 2 for receipt vouchers and 3 for payments. It becomes 4
    ''' after the last total and is reset to 1 when the report ends.
    ''' </summary>
    Private RepSection As Byte
    ''' <summary>
    ''' TotReceived sums the amounts of rows not flagged C from sections 1 and 2, and is zeroed only
    ''' on the first page. TotSub holds only the current section's sum and is zeroed after that
    ''' section's total is drawn.
    ''' </summary>
    Private TotReceived As Double
    Private TotSub As Double
    Private TotPayment As Double
    Private tmpAmt As Double
    ''' <summary>
    ''' The connection is opened on the first page of a print run and closed after the footer. The
    ''' three readers below stay open on it across page calls, so each section resumes from the row
    ''' where the previous page stopped.
    ''' </summary>
    Private MyConnG As Object = New OleDbConnection
    Private cmd1 As OleDbCommand
    Private dtRd1 As OleDbDataReader
    Private cmd2 As OleDbCommand
    Private dtRd2 As OleDbDataReader
    Private cmd3 As OleDbCommand
    Private dtRd3 As OleDbDataReader
    ''' <summary>
    ''' These are set by the last successful lookup in txtRegNumber_LostFocus and passed to
    ''' GetInstallmentDescToNo when printing. BytePartSeqNo is 0 when the student has no part in the
    ''' session.
    ''' </summary>
    Private strCourseCode As String
    Private BytePartSeqNo As Byte

    Private Sub frmStudentLedger_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Conn As Object = New OleDbConnection
        Dim cmd As OleDbCommand
        Dim dtRd As OleDbDataReader
        Conn.ConnectionString = ConString
        Conn.open()
        ' Fills the session list from P_Session and then preselects the current session and its
        ' description from globals.
        cmd = New OleDbCommand("Select SessionCode From P_Session", Conn)
        dtRd = cmd.ExecuteReader
        cmbSessionCode.Items.Clear()
        Do While dtRd.Read()
            ' The session code is read as a single byte, so the list holds numbers rather than
            ' strings.
            cmbSessionCode.Items.Add(dtRd.GetByte(0))
        Loop
        cmd = Nothing
        cmbSessionCode.Text = G__CUR_SESSIONCODE
        txtSessionDescription.Text = G__CUR_SESSIONDESC
        Conn.Close()
    End Sub

    Private Sub frmStudentLedger_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim kAsciiValue As Short = Asc(e.KeyChar)
        ' Escape clears the number and closes the form. Enter is sent on as Tab, so it moves focus
        ' to the next control like a data-entry field.
        If kAsciiValue = Keys.Escape Then
            ExitPoint()
        ElseIf kAsciiValue = Keys.Return Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(kAsciiValue)
        If kAsciiValue = 0 Then e.Handled = True
    End Sub

    Private Sub frmStudentLedger_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim kCodeValue As Short = e.KeyCode
        ' KeyData keeps modifier flags above the low 16 bits (Shift 0x10000, Control 0x20000, Alt
        ' 0x40000). Integer division by 65536 leaves them as 1, 2 and 4. Ctrl+F is 0x20046, and
        ' 0x20046 \ 65536 = 2, so it matches; Ctrl+Shift+F gives 3 and does not.
        Dim kShiftValue As Short = (e.KeyData \ 65536)
        If kCodeValue = Keys.F And kShiftValue = 2 Then
            ' Opens the registration-number search and places the chosen number in txtRegNumber.
            ShowFindAndSetRegistrationNo(txtRegNumber)
        End If
    End Sub

    Private Sub ExitPoint()
        txtRegNumber.Text = ""
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub

    Private Sub cmbSessionCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSessionCode.SelectedValueChanged
        Dim Conn As Object = New OleDbConnection
        Conn.ConnectionString = ConString
        Conn.open()
        ' The parameter is bound even when the box is blank, but the query runs only for a
        ' nonblank code. Clearing the box therefore leaves the previous description in place.
        Dim cmd As New OleDbCommand("Select SessionDesc From P_Session Where SessionCode=? ", Conn)
        cmd.Parameters.AddWithValue("?", Trim(cmbSessionCode.Text))
        If Trim(cmbSessionCode.Text) <> "" Then
            txtSessionDescription.Text = Trim(cmd.ExecuteScalar)
        End If
        cmd = Nothing
        Conn.Close()
        ' Re-runs the student lookup against the newly chosen session. A number with no part in
        ' that session clears the student fields and shows the error message.
        txtRegNumber_LostFocus(txtRegNumber, EventArgs.Empty)
    End Sub

    Private Sub txtRegNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegNumber.KeyPress
        Dim kAsciiValue As Short = Asc(e.KeyChar)
        ' GetDigit is handed the key code and may change it. Writing the code back applies any
        ' change, and a result of 0 swallows the key, which keeps this box to unsigned digits.
        GetDigit(txtRegNumber.Text, kAsciiValue, Mode.Unsignedint)
        e.KeyChar = Chr(kAsciiValue)
        If (kAsciiValue = 0) Then e.Handled = True
    End Sub

    Private Sub txtRegNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRegNumber.LostFocus
        Dim Conn As Object = New OleDbConnection
        Dim cmd As OleDbCommand
        Dim dtRd As OleDbDataReader
        Conn.ConnectionString = ConString
        Conn.Open()

        ' A blank number does nothing and leaves any earlier student details on screen.
        If Trim(txtRegNumber.Text) <> "" Then
            ' The join with P_StudentInPart on the selected session returns a row only when the
            ' student is enrolled in that session.
            cmd = New OleDbCommand("Select P_Student.Registration_No,StudentName,FatherName,P_Student.CourseCode,EnrollmentType,IsExStudent From P_Student,P_StudentInPart Where P_Student.Registration_No=? And P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=?", Conn)
            cmd.Parameters.AddWithValue("?", Trim(txtRegNumber.Text))
            cmd.Parameters.AddWithValue("?", cmbSessionCode.Text)
            dtRd = cmd.ExecuteReader
            If dtRd.Read() Then
                ' The enrollment type is shown in brackets after the name, with -Ex appended when
                ' IsExStudent is Y. For example, type T with flag Y gives "Name [T-Ex]".
                txtStudentName.Text = Trim(dtRd.GetString(1)) & " [" & Trim(dtRd.GetString(4)) & IIf(Trim(dtRd.GetString(5)) = "Y", "-Ex", "") & "]"
                txtFatherName.Text = Trim(dtRd.GetString(2))
                txtCourse.Text = Trim(GetCourseDescToCourseCode(dtRd.GetString(3)))
                strCourseCode = dtRd.GetString(3)
                ' A part sequence number of 0 means no part in this session. The student fields
                ' are cleared, and an empty name also stops cmdShow from printing.
                BytePartSeqNo = GetPartSeqNoOfStudent(txtRegNumber.Text, cmbSessionCode.Text)
                If BytePartSeqNo = 0 Then
                    MsgBox("Registration Number Does Not Exists In The Selected Session.", MsgBoxStyle.Critical)
                    txtStudentName.Text = ""
                    txtFatherName.Text = ""
                    txtCourse.Text = ""
                Else
                    ' The part name for the course and part number is appended to the course
                    ' description.
                    txtCourse.Text = Trim(txtCourse.Text) & " " & GetPart(dtRd.GetString(3), BytePartSeqNo)
                End If
            Else
                MsgBox("Wrong Registration Number.", MsgBoxStyle.Critical)
                txtStudentName.Text = ""
                txtFatherName.Text = ""
                txtCourse.Text = ""
            End If
        End If
        Conn.Close()
    End Sub

    Private Sub cmdShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ' Only a successful lookup fills the student name box, so a nonblank name is the condition
        ' that a valid student is loaded.
        If Trim(txtStudentName.Text) <> "" Then
            PrintReport()
        End If
    End Sub

    Private Sub PD_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        ' This block runs only on the first page of a print run. It opens the queries, resets the
        ' totals and draws the title and student block.
        If IsReportHeader = True Then
            MyConnG.ConnectionString = ConString
            MyConnG.Open()

            ' Fee vouchers come in date order. Their printed amount is computed per voucher by
            ' NetAmountReceived from number and type, not read from a column.
            cmd1 = New OleDbCommand("Select V_No,V_Type,V_Date,Registration_No,Flag,Installment_no,Installment_noTo,BookNo,VSrNo From P_FeeVoucher Where SessionCode=? And Registration_No=? Order By V_Date", MyConnG)
            cmd1.Parameters.AddWithValue("?", cmbSessionCode.Text)
            cmd1.Parameters.AddWithValue("?", txtRegNumber.Text)
            dtRd1 = cmd1.ExecuteReader

            ' Receipt vouchers are joined to their detail lines on number and type, so a voucher
            ' with several heads gives one row per head.
            cmd2 = New OleDbCommand("Select P_ReceiptVoucher.V_No,P_ReceiptVoucher.V_Type,V_Date,Reg_No,Flag,RC_Code,Amount,BookNo,VSrNo From P_ReceiptVoucher,P_ReceiptVoucherDetails Where P_ReceiptVoucher.V_No=P_ReceiptVoucherDetails.V_No And P_ReceiptVoucher.V_Type=P_ReceiptVoucherDetails.V_Type And SessionCode=? And Reg_No=? Order By V_Date", MyConnG)
            cmd2.Parameters.AddWithValue("?", cmbSessionCode.Text)
            cmd2.Parameters.AddWithValue("?", txtRegNumber.Text)
            dtRd2 = cmd2.ExecuteReader

            ' Refund rows are filtered by financial year rather than by session. The year is the
            ' numeric session code plus 2000, built into the SQL text, and the registration number
            ' stays a parameter.
            cmd3 = New OleDbCommand("Select P_RefundVoucher.V_No,P_RefundVoucher.V_Type,V_Date,Registration_No,Flag,FH_Code,AmtRefunded,BookNo,VSrNo From P_RefundVoucher,P_RefundAgainstDetails Where P_RefundVoucher.V_No=P_RefundAgainstDetails.V_No And P_RefundVoucher.V_Type=P_RefundAgainstDetails.V_Type And FinYearCode=" & 2000 + Val(cmbSessionCode.Text) & " And Registration_No=? Order By V_Date", MyConnG)
            cmd3.Parameters.AddWithValue("?", txtRegNumber.Text)
            dtRd3 = cmd3.ExecuteReader

            MyFont = Nothing
            MyFont = New System.Drawing.Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            ' Measured once from the 15-pixel body font and used for every later fit check.
            HeightOfNextLine = MyFont.GetHeight(e.Graphics)
            YCo_ordinate = e.MarginBounds.Top
            LeftMarg = e.MarginBounds.Left
            Page = 1
            RepSection = 1
            TotReceived = 0
            TotSub = 0
            TotPayment = 0

            MyTempFont = Nothing
            MyTempFont = New System.Drawing.Font("Verdana", 20, FontStyle.Regular, GraphicsUnit.Pixel)
            ' The title and session lines are centred in a fixed box from x 100 to x 800, whatever
            ' the left margin is.
            e.Graphics.DrawString("Student's Ledger", MyTempFont, System.Drawing.Brushes.Black, New System.Drawing.RectangleF(100, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CentreAline)
            YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Session: " & Trim(txtSessionDescription.Text), MyFont, System.Drawing.Brushes.Black, New System.Drawing.RectangleF(100, YCo_ordinate, 700, MyFont.GetHeight(e.Graphics)), CentreAline)
            YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("=============================================================", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Registration No.  : " & txtRegNumber.Text, MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Student's Name  : " & txtStudentName.Text, MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Father's Name    : " & txtFatherName.Text, MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Class                : " & txtCourse.Text, MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            IsReportHeader = False
        End If

        If RepSection = 1 Then
            ' While section 1 continues, its heading and column captions are redrawn at the top of
            ' each new page.
            If IsPageHeader = True Then
                e.Graphics.DrawString("Fee Receipt Details :-", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("=============================================================", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Date              |(Book No)V.No. |Voucher Type            |Against Installment              |  Amount(Rs.)", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("=============================================================", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                IsPageHeader = False
            End If

            ' Reading continues from the reader's current row. After a page break, the next call
            ' starts with the row after the last one printed.
            While dtRd1.Read
                e.Graphics.DrawString(Format(dtRd1.GetDateTime(2), "dd-MMM-yyyy"), MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
                ' Str pads a positive number with a leading space, which Trim removes. Book 3 with
                ' serial 41 prints as (3)41.
                e.Graphics.DrawString("(" & Trim(Str(dtRd1.GetInt16(7))) & ")" & dtRd1.GetInt64(8), MyFont, System.Drawing.Brushes.Black, LeftMarg + 125, YCo_ordinate)
                e.Graphics.DrawString(GetVoucherTypeNameToCode(dtRd1.GetByte(1)), MyFont, System.Drawing.Brushes.Black, LeftMarg + 240, YCo_ordinate)
                ' The installment column shows a range. Both ends are described by
                ' GetInstallmentDescToNo from the session, voucher type, course code, part number
                ' and the from and to installment numbers.
                e.Graphics.DrawString(Trim(GetInstallmentDescToNo(cmbSessionCode.Text, dtRd1.GetByte(1), strCourseCode, BytePartSeqNo, dtRd1.GetByte(5))) & " To " & Trim(GetInstallmentDescToNo(cmbSessionCode.Text, dtRd1.GetByte(1), strCourseCode, BytePartSeqNo, dtRd1.GetByte(6))), MyFont, System.Drawing.Brushes.Black, LeftMarg + 415, YCo_ordinate)

                tmpAmt = NetAmountReceived(dtRd1.GetInt64(0), dtRd1.GetByte(1))
                ' Rows flagged C are struck through with a horizontal line and kept out of both
                ' totals, but their amount is still printed.
                If Trim(dtRd1.GetString(4)) = "C" Then
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, LeftMarg, YCo_ordinate + 10, 800, YCo_ordinate + 10)
                Else
                    TotReceived = TotReceived + tmpAmt
                    TotSub = TotSub + tmpAmt
                End If
                ' RightAline is set to Far in PrintReport, so amounts align right in the box ending
                ' at LeftMarg + 750. The total boxes at +630 with width 120 end at the same edge.
                e.Graphics.DrawString(FormatNum(tmpAmt, 2), MyFont, System.Drawing.Brushes.Black, New System.Drawing.RectangleF(LeftMarg + 650, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                ' The page breaks when one more line would pass the bottom margin. For example,
                ' with the bottom at 1000, Y at 990 and a line height of 18, 1008 > 1000, so the
                ' page breaks. HasMorePages makes the print document call again, and IsPageHeader
                ' makes that call repeat the heading.
                If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                    IsPageHeader = True
                    e.HasMorePages = True
                    YCo_ordinate = e.MarginBounds.Top
                    Page += 1
                    Exit Sub
                End If
            End While
            ' The section's total, the next section's heading and its first line (7 lines) go to the
            ' next page when they would pass the bottom margin; that call reads no more rows and
            ' prints the total there.
            If YCo_ordinate + 7 * HeightOfNextLine > e.MarginBounds.Bottom Then
                e.HasMorePages = True
                YCo_ordinate = e.MarginBounds.Top
                Page += 1
                Exit Sub
            End If
            e.Graphics.DrawString("=============================================================", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            MyTempFont = Nothing
            MyTempFont = New System.Drawing.Font("Verdana", 15, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Amount By Fee Receipt:", MyTempFont, System.Drawing.Brushes.Black, LeftMarg + 400, YCo_ordinate)
            ' The total is drawn in bold in a 120-wide box that ends at the same right edge as the
            ' row amounts.
            e.Graphics.DrawString(FormatNum(TotSub, 2), MyTempFont, System.Drawing.Brushes.Black, New System.Drawing.RectangleF(LeftMarg + 630, YCo_ordinate, 120, MyFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

            ' TotSub is zeroed so section 2 keeps its own sum, while TotReceived keeps running
            ' across both sections.
            TotSub = 0
            RepSection = 2
            IsPageHeader = True
        End If

        If RepSection = 2 Then
            If IsPageHeader = True Then
                e.Graphics.DrawString("Receipt Voucher Details :- ", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("=============================================================", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Date              |(Book No)V.No. |Voucher Type            |Receipt Head                     |  Amount(Rs.)", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("=============================================================", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                IsPageHeader = False
            End If

            ' Reading resumes across pages the same way as in section 1.
            While dtRd2.Read
                e.Graphics.DrawString(Format(dtRd2.GetDateTime(2), "dd-MMM-yyyy"), MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("(" & Trim(Str(dtRd2.GetInt16(7))) & ")" & dtRd2.GetInt64(8), MyFont, System.Drawing.Brushes.Black, LeftMarg + 125, YCo_ordinate)
                e.Graphics.DrawString(GetVoucherTypeNameToCode(dtRd2.GetByte(1)), MyFont, System.Drawing.Brushes.Black, LeftMarg + 240, YCo_ordinate)
                e.Graphics.DrawString(Trim(GetRC_DescToRC_Code(dtRd2.GetString(5))), MyFont, System.Drawing.Brushes.Black, LeftMarg + 415, YCo_ordinate)

                ' Receipt amounts are read directly from the detail line.
                tmpAmt = dtRd2.GetDouble(6)
                ' Rows flagged C are struck through and left out of both totals, as in section 1.
                If Trim(dtRd2.GetString(4)) = "C" Then
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, LeftMarg, YCo_ordinate + 10, 800, YCo_ordinate + 10)
                Else
                    TotReceived = TotReceived + tmpAmt
                    TotSub = TotSub + tmpAmt
                End If
                e.Graphics.DrawString(FormatNum(tmpAmt, 2), MyFont, System.Drawing.Brushes.Black, New System.Drawing.RectangleF(LeftMarg + 650, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                    IsPageHeader = True
                    e.HasMorePages = True
                    YCo_ordinate = e.MarginBounds.Top
                    Page += 1
                    Exit Sub
                End If
            End While
            ' The two totals, the next section's heading and its first line (9 lines), as above.
            If YCo_ordinate + 9 * HeightOfNextLine > e.MarginBounds.Bottom Then
                e.HasMorePages = True
                YCo_ordinate = e.MarginBounds.Top
                Page += 1
                Exit Sub
            End If
            e.Graphics.DrawString("=============================================================", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            MyTempFont = Nothing
            MyTempFont = New System.Drawing.Font("Verdana", 15, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Amount By Receipt Voucher:", MyTempFont, System.Drawing.Brushes.Black, LeftMarg + 400, YCo_ordinate)
            e.Graphics.DrawString(FormatNum(TotSub, 2), MyTempFont, System.Drawing.Brushes.Black, New System.Drawing.RectangleF(LeftMarg + 630, YCo_ordinate, 120, MyFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("=============================================================", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            MyTempFont = Nothing
            MyTempFont = New System.Drawing.Font("Verdana", 15, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Total Deposited Amount :", MyTempFont, System.Drawing.Brushes.Black, LeftMarg + 400, YCo_ordinate)
            ' The deposited total is the fee receipts plus the receipt voucher lines, leaving out
            ' rows flagged C. For example, 1,500.00 + 200.00 prints 1,700.00.
            e.Graphics.DrawString(FormatNum(TotReceived, 2), MyTempFont, System.Drawing.Brushes.Black, New System.Drawing.RectangleF(LeftMarg + 630, YCo_ordinate, 120, MyFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

            TotSub = 0
            IsPageHeader = True
            RepSection = 3
        End If

        If RepSection = 3 Then
            If IsPageHeader = True Then
                e.Graphics.DrawString("Payment Voucher Details :-  ", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("=============================================================", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Date              |(Book No)V.No. |Voucher Type            |Payment Head                     |  Amount(Rs.)", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("=============================================================", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                IsPageHeader = False
            End If

            While dtRd3.Read
                e.Graphics.DrawString(Format(dtRd3.GetDateTime(2), "dd-MMM-yyyy"), MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("(" & Trim(Str(dtRd3.GetInt16(7))) & ")" & dtRd3.GetInt64(8), MyFont, System.Drawing.Brushes.Black, LeftMarg + 125, YCo_ordinate)
                e.Graphics.DrawString(GetVoucherTypeNameToCode(dtRd3.GetByte(1)), MyFont, System.Drawing.Brushes.Black, LeftMarg + 240, YCo_ordinate)
                e.Graphics.DrawString(Trim(GetFH_DescToFH_Code(dtRd3.GetString(5))), MyFont, System.Drawing.Brushes.Black, LeftMarg + 415, YCo_ordinate)

                tmpAmt = dtRd3.GetDouble(6)
                If Trim(dtRd3.GetString(4)) = "C" Then
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, LeftMarg, YCo_ordinate + 10, 800, YCo_ordinate + 10)
                Else
                    ' Payments add only to TotSub, so they never change the deposited total
                    ' printed above.
                    TotSub = TotSub + tmpAmt
                End If
                e.Graphics.DrawString(FormatNum(tmpAmt, 2), MyFont, System.Drawing.Brushes.Black, New System.Drawing.RectangleF(LeftMarg + 650, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                    IsPageHeader = True
                    e.HasMorePages = True
                    YCo_ordinate = e.MarginBounds.Top
                    Page += 1
                    Exit Sub
                End If
            End While
            ' This section's total and the footer (5 lines), as above.
            If YCo_ordinate + 5 * HeightOfNextLine > e.MarginBounds.Bottom Then
                e.HasMorePages = True
                YCo_ordinate = e.MarginBounds.Top
                Page += 1
                Exit Sub
            End If
            e.Graphics.DrawString("=============================================================", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            MyTempFont = Nothing
            MyTempFont = New System.Drawing.Font("Verdana", 15, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Total Payed Amount:", MyTempFont, System.Drawing.Brushes.Black, LeftMarg + 400, YCo_ordinate)
            e.Graphics.DrawString(FormatNum(TotSub, 2), MyTempFont, System.Drawing.Brushes.Black, New System.Drawing.RectangleF(LeftMarg + 630, YCo_ordinate, 120, MyFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
            ' Leaving RepSection at 4 lets the footer below run without re-entering any section.
            RepSection = 4
        End If
        ' This point is reached only on a call that did not exit for a page break, which is the
        ' last page. The separator, company name and address lines therefore print once, at the
        ' end.
        e.Graphics.DrawString("=============================================================", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

        e.Graphics.DrawString(Trim(G__COMPANYNAME), MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

        e.Graphics.DrawString(Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

        ' Restores the starting state so the document can be rendered again, as when printing from
        ' the preview dialog. The next run reopens the queries and draws the header again.
        IsReportHeader = True
        IsPageHeader = True
        RepSection = 1
        cmd1 = Nothing
        dtRd1 = Nothing
        cmd2 = Nothing
        dtRd2 = Nothing
        cmd3 = Nothing
        dtRd3 = Nothing
        MyConnG.Close()
    End Sub

    Private Sub PrintReport()
        IsReportHeader = True
        IsPageHeader = True
        IsReportFooter = False
        IsPageFooter = False
        ' Far alignment right-aligns amounts inside their boxes, and Center alignment centres the
        ' title lines.
        RightAline.Alignment = StringAlignment.Far
        CentreAline.Alignment = StringAlignment.Center
        ' The margins come from the settings stored by cmdSave_Click. The bottom margin is fixed
        ' at 100.
        PD.DefaultPageSettings.Margins.Left = CInt(GetEnvironment("PR_CTR_LM", "**"))
        PD.DefaultPageSettings.Margins.Top = CInt(GetEnvironment("PR_CTR_TM", "**"))
        PD.DefaultPageSettings.Margins.Bottom = 100
        ' PaperSize takes hundredths of an inch, so a width of 850 is 8.5 inches. The length comes
        ' from the stored page-length setting.
        PD.DefaultPageSettings.PaperSize = New PaperSize("FullPage", 850, CInt(GetEnvironment("PR_CTR_PL", "**")))
        PP.Document = PD
        ' When the global flag is Y, the preview dialog is shown; otherwise the report goes
        ' straight to the printer.
        If Trim(G__SHOWPRINTPREVIEW) = "Y" Then
            PP.ShowDialog()
        Else
            PP.Document.Print()
        End If
    End Sub

    Private Sub cmdSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        ' Enlarges the form to show the setup fields and loads the currently stored top margin,
        ' left margin and page length.
        Me.Height = 456
        cmdSetup.Enabled = False
        txtTopMargin.Text = GetEnvironment("PR_CTR_TM", "**")
        txtLeftMargin.Text = GetEnvironment("PR_CTR_LM", "**")
        txtPageLength.Text = GetEnvironment("PR_CTR_PL", "**")
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' The top margin is capped at 150 and the page length raised to at least 550 before
        ' saving. A top margin of 200 saves as 150, and a length of 400 saves as 550. A blank
        ' field is not saved and keeps its old setting.
        If Trim(txtTopMargin.Text) <> "" AndAlso CDbl(txtTopMargin.Text) > 150 Then txtTopMargin.Text = 150
        If Trim(txtPageLength.Text) <> "" AndAlso CDbl(txtPageLength.Text) < 550 Then txtPageLength.Text = 550
        If Trim(txtTopMargin.Text) <> "" Then SetEnvironment("PR_CTR_TM", Trim(txtTopMargin.Text), "**", "")
        If Trim(txtLeftMargin.Text) <> "" Then SetEnvironment("PR_CTR_LM", Trim(txtLeftMargin.Text), "**", "")
        If Trim(txtPageLength.Text) <> "" Then SetEnvironment("PR_CTR_PL", Trim(txtPageLength.Text), "**", "")
        ' Shrinks the form to hide the setup fields again and re-enables Setup.
        Me.Height = 267
        cmdSetup.Enabled = True
    End Sub

    Private Sub txtLeftMargin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLeftMargin.KeyPress
        Dim kAsciiValue As Short = Asc(e.KeyChar)
        ' Applies the same unsigned-digit filter as the registration number box.
        GetDigit(txtLeftMargin.Text, kAsciiValue, Mode.Unsignedint)
        e.KeyChar = Chr(kAsciiValue)
        If (kAsciiValue = 0) Then e.Handled = True
    End Sub

    Private Sub txtPageLength_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPageLength.KeyPress
        Dim kAsciiValue As Short = Asc(e.KeyChar)
        ' Applies the same unsigned-digit filter for the page length.
        GetDigit(txtPageLength.Text, kAsciiValue, Mode.Unsignedint)
        e.KeyChar = Chr(kAsciiValue)
        If (kAsciiValue = 0) Then e.Handled = True
    End Sub

    Private Sub txtTopMargin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTopMargin.KeyPress
        Dim kAsciiValue As Short = Asc(e.KeyChar)
        ' Applies the same unsigned-digit filter for the top margin.
        GetDigit(txtTopMargin.Text, kAsciiValue, Mode.Unsignedint)
        e.KeyChar = Chr(kAsciiValue)
        If (kAsciiValue = 0) Then e.Handled = True
    End Sub
End Class
