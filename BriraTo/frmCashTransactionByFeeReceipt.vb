' Prints a report of the fee receipt vouchers of one voucher type over a date range, filtered by
' course, part, enrollment type, student type and user. The Load handler fills the combo boxes,
' and cmdShow checks the choices before calling PrintReport, which sets margins and paper size
' from stored environment settings and starts the PrintDocument PD. PD_PrintPage runs once per
' printed page and shares form-level fields across those calls: the open reader dtRd1, the Y
' position, the page number, the section flag and the running totals. Because of this, the query
' is opened only on the first call and each later page resumes reading where the previous one
' stopped. Each voucher row gets its payment mode and net amount from extra lookups, and after the
' last row the totals and a company footer are drawn.
Imports DatabaseLibrary
Imports CommonLibrary
Public Class frmCashTransactionByFeeReceipt
    ''' <summary>
    ''' Perm.Print is checked when the first page starts; only "Y" lets the report print.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(200)
    ''' <summary>
    ''' Both dates start at G__CUR_DATE when the form loads.
    ''' </summary>
    Dim dtFromDate, dtToDate As Date
    Dim Page As Long
    ''' <summary>
    ''' MyFont is the 15-pixel body font, created on the first page and reused on later pages;
    ''' MyTempFont is rebuilt for the title and the bold totals.
    ''' </summary>
    Dim MyFont, MyTempFont As Font
    Dim IsReportHeader As Boolean
    Dim IsPageHeader As Boolean
    Dim IsReportFooter As Boolean
    Dim IsPageFooter As Boolean
    Dim LinePerPage As Single
    ''' <summary>
    ''' YCo_ordinate is the next drawing position and goes back to the top margin on each new page;
    ''' HeightOfNextLine is the body font height used to test whether one more line fits.
    ''' </summary>
    Dim YCo_ordinate, LeftMarg, RightMarg, HeightOfNextLine As Single
    Dim RightAline, CentreAline As New StringFormat
    ''' <summary>
    ''' RepSection is 1 while rows and totals are still to print and becomes 2 once the totals are
    ''' drawn; it is set back to 1 when a new run starts.
    ''' </summary>
    Dim RepSection As Byte
    Dim TotReceived, TotPayment As Double
    Dim tmpAmt As Double
    ''' <summary>
    ''' MyConnG stays open across PrintPage calls because dtRd1 keeps reading from it page after
    ''' page; it is closed only after the footer is drawn.
    ''' </summary>
    Dim MyConnG As Object = New OleDb.OleDbConnection
    Dim cmd1 As OleDb.OleDbCommand
    Dim dtRd1 As OleDb.OleDbDataReader
    ''' <summary>
    ''' TotCVchr counts rows whose Flag is "C" and TotFVchr counts all other rows, so their sum is
    ''' the total number of vouchers printed.
    ''' </summary>
    Dim TotCVchr As Integer
    Dim TotCVchrAmt As Double
    Dim TotFVchr As Integer
    ''' <summary>
    ''' VchrTypeCode is set when the voucher combo changes and is put straight into the V_Type
    ''' filter of the report query.
    ''' </summary>
    Dim VchrTypeCode, PartSeq As Byte
    ''' <summary>
    ''' strCond holds the extra " And ..." clauses built from the filter combos and is appended to
    ''' the report query.
    ''' </summary>
    Dim strCond, PayMode As String
    Dim cmd As OleDb.OleDbCommand
    Dim dtRd As OleDb.OleDbDataReader


    Private Sub frmCashTransactionByFeeReceipt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim MyConn As Object
        Dim cmd As OleDb.OleDbCommand
        Dim dtRd As OleDb.OleDbDataReader

        MyConn = New OleDb.OleDbConnection
        MyConn.ConnectionString = ConString
        MyConn.Open()
        dtFromDate = G__CUR_DATE
        dtToDate = G__CUR_DATE
        ' Only receipt voucher types (category REC) with codes above 100 and up to 102 are
        ' offered.
        cmd = New OleDb.OleDbCommand("Select VoucherTypeName From tblVoucherType Where VoucherTypeCode>100 And VoucherTypeCode<=102 And VoucherCategory='REC'", MyConn)
        dtRd = cmd.ExecuteReader
        cmbVoucher.Items.Clear()
        Do While dtRd.Read()
            cmbVoucher.Items.Add(Trim(dtRd.GetString(0)))
        Loop
        dtRd.Close()
        ' The course list starts with "All", which turns the course and part filters off.
        cmd = New OleDb.OleDbCommand("Select CourseCode From P_Course Where Active='Y'", MyConn)
        dtRd = cmd.ExecuteReader
        cmbCourseCode.Items.Clear()
        cmbCourseCode.Items.Add("All")
        Do While dtRd.Read()
            cmbCourseCode.Items.Add(Trim(dtRd.GetString(0)))
        Loop
        dtRd.Close()
        cmd = Nothing : dtRd = Nothing
        ' Every filter starts at "All", so by default only voucher type, dates and user limit the
        ' report.
        cmbCourseCode.Text = "All"
        cmbPart.Text = "All"
        cmbEnrollmentType.Text = "All"
        cmbStudentType.Text = "All"
        cmd = New OleDb.OleDbCommand("Select U_ID From P_User Where Active='Y'", MyConn)
        dtRd = cmd.ExecuteReader
        cmbUser.Items.Add("All")
        Do While dtRd.Read()
            cmbUser.Items.Add(Trim(dtRd.GetString(0)))
        Loop
        dtRd.Close()
        cmd = Nothing : dtRd = Nothing
        ' The current user is selected by default, and the user name label starts with that user's
        ' name.
        cmbUser.Text = Trim(G__CURRENT_UID)
        lblUserName.Text = G__CURRENT_UNAME
        dtFrom.Value = dtFromDate
        dtTo.Value = dtToDate
        dtFrom.Focus()
        MyConn.Close()
    End Sub

    Private Sub frmCashTransactionByFeeReceipt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim keyascvalue As Short
        keyascvalue = Asc(e.KeyChar)
        ' Escape closes the form, and Enter is sent on as Tab so that Enter moves to the next
        ' control.
        If keyascvalue = vbKeyEscape Then
            ExitPoint()
        ElseIf keyascvalue = vbKeyReturn Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(keyascvalue)
        ' A key code of 0 marks the key as handled so that no character is typed.
        If keyascvalue = 0 Then e.Handled = True
    End Sub
    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub

    Private Sub cmbVoucher_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVoucher.SelectedValueChanged
        ' An empty voucher text leaves the previously chosen VchrTypeCode unchanged.
        If cmbVoucher.Text <> "" Then VchrTypeCode = GetVoucherTypeCodeToName(cmbVoucher.Text)
    End Sub

    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim MyConn As Object
        Dim cmd As OleDb.OleDbCommand
        Dim dtRd As OleDb.OleDbDataReader

        MyConn = New OleDb.OleDbConnection
        MyConn.ConnectionString = ConString
        MyConn.Open()
        ' Whenever a course is chosen, its description is shown and the part list is rebuilt with
        ' "All" first and selected.
        If Trim(cmbCourseCode.Text) <> "" Then
            txtCourseDescription.Text = GetCourseDescToCourseCode(cmbCourseCode.Text)
            cmd = New OleDb.OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", MyConn)
            cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            dtRd = cmd.ExecuteReader
            cmbPart.Items.Clear()
            cmbPart.Items.Add("All")
            Do While dtRd.Read()
                cmbPart.Items.Add(Trim(dtRd.GetString(0)))
            Loop
            cmbPart.Text = "All"
        End If
        MyConn.Close()
    End Sub

    Private Sub cmbUser_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUser.SelectedValueChanged
        Dim MyConn As Object = New OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand

        MyConn.ConnectionString = ConString
        MyConn.Open()
        ' The name shown next to the user combo is looked up from P_User by the selected U_ID.
        cmd = New OleDb.OleDbCommand("Select U_Name From P_User Where U_ID=?", MyConn)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@U_ID", Trim(cmbUser.Text)))
        lblUserName.Text = Trim(cmd.ExecuteScalar)
        cmd = Nothing
        MyConn.Close()
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ' The voucher type must be chosen and the To date must not be earlier than the From date;
        ' otherwise focus returns to the field at fault and nothing prints.
        If Trim(cmbVoucher.Text) = "" Then
            MsgBox("Select Fee Voucher Type.", MsgBoxStyle.Critical)
            cmbVoucher.Focus() : Exit Sub
        ElseIf dtTo.Value < dtFrom.Value Then
            MsgBox("Invalid Date Range.", MsgBoxStyle.Critical)
            dtTo.Focus() : Exit Sub
        End If
        PrintReport() : Exit Sub
    End Sub

    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        ' This block runs only on the first page of a run: it checks permissions, opens the
        ' connection, runs the query, resets the totals and draws the report title.
        If IsReportHeader = True Then
            ' Returning without setting HasMorePages ends the print job after this page.
            If Perm.Print <> "Y" Then
                MsgBox("You are not authorised to print this report.", MsgBoxStyle.Information)
                Exit Sub
            ElseIf dtFrom.Value <= G__ADMIN_LOCK_DATE And Trim(G__CURRENT_UTYPE) <> "A" Then
                MsgBox("You Can't See The Report Before The Admin Lock Date. Meet administrator to unlock it.", MsgBoxStyle.Critical)
                dtFrom.Focus() : Exit Sub
            End If
            MyConnG.ConnectionString = ConString
            MyConnG.Open()
            strCond = ""
            ' OleDb matches ? placeholders by position, so parameters are added in the same order
            ' as their ? marks appear. For example, course X with part "All" and enrollment
            ' "Regular" gives " And P_FeeVoucher.CourseCode=?  And EnrollmentType=? " with X first
            ' and "Regular" second.
            Dim CondParams As New List(Of OleDb.OleDbParameter)
            If Trim(cmbCourseCode.Text) <> "All" Then
                If Trim(cmbPart.Text) <> "All" Then
                    PartSeq = GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text)
                    strCond = " And P_FeeVoucher.CourseCode=? And P_FeeVoucher.Part_Seq_No=" & PartSeq & " "
                Else
                    strCond = " And P_FeeVoucher.CourseCode=? "
                End If
                CondParams.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            End If
            If Trim(cmbEnrollmentType.Text) <> "All" Then
                strCond = strCond & " And EnrollmentType=? "
                CondParams.Add(New OleDb.OleDbParameter("@EnrollmentType", Trim(cmbEnrollmentType.Text)))
            End If
            If Trim(cmbStudentType.Text) <> "All" Then
                ' "Ex-Students" keeps IsExStudent 'Y'; any other choice except "All" keeps rows
                ' whose IsExStudent is 'N' or 'L'.
                If Trim(cmbStudentType.Text) = "Ex-Students" Then
                    strCond = strCond & " And IsExStudent='Y' "
                Else
                    strCond = strCond & " And (IsExStudent='N' Or IsExStudent='L') "
                End If
            End If
            If Trim(cmbUser.Text) = "All" Then
                ' Vouchers are joined to the student and to the student's part record for the same
                ' session, then sorted by book number and serial number so rows print in
                ' receipt-book order.
                cmd1 = New OleDb.OleDbCommand("Select V_No,V_Type,V_Date,P_FeeVoucher.Registration_No,Flag,BookNo,VSrNo,StudentName,EnrollmentType,IsExStudent From P_FeeVoucher,P_Student,P_StudentInPart Where P_FeeVoucher.Registration_No=P_Student.Registration_No And P_Student.Registration_No=P_StudentInPart.Registration_No And P_FeeVoucher.SessionCode=P_StudentInPart.SessionCode And V_Type=" & VchrTypeCode & " And V_Date >=" & MakeDateConstForDisp(dtFrom.Value, G__DATABASE_ENV) & " And V_Date <=" & MakeDateConstForDisp(dtTo.Value, G__DATABASE_ENV) & strCond & " Order By BookNo,VSrNo", MyConnG)
                For Each CondParam As OleDb.OleDbParameter In CondParams
                    cmd1.Parameters.Add(CondParam)
                Next
            Else
                ' UserCode's ? comes after strCond in the SQL text, so its parameter must be added
                ' after all the filter parameters.
                cmd1 = New OleDb.OleDbCommand("Select V_No,V_Type,V_Date,P_FeeVoucher.Registration_No,Flag,BookNo,VSrNo,StudentName,EnrollmentType,IsExStudent From P_FeeVoucher,P_Student,P_StudentInPart Where P_FeeVoucher.Registration_No=P_Student.Registration_No And P_Student.Registration_No=P_StudentInPart.Registration_No And P_FeeVoucher.SessionCode=P_StudentInPart.SessionCode And V_Type=" & VchrTypeCode & " And V_Date >=" & MakeDateConstForDisp(dtFrom.Value, G__DATABASE_ENV) & " And V_Date <=" & MakeDateConstForDisp(dtTo.Value, G__DATABASE_ENV) & strCond & " And UserCode=? Order By BookNo,VSrNo", MyConnG)
                For Each CondParam As OleDb.OleDbParameter In CondParams
                    cmd1.Parameters.Add(CondParam)
                Next
                cmd1.Parameters.Add(New OleDb.OleDbParameter("@UserCode", Trim(cmbUser.Text)))
            End If
            dtRd1 = cmd1.ExecuteReader
            MyFont = Nothing : MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            ' The body font height becomes the line step used by the page-break tests below.
            HeightOfNextLine = MyFont.GetHeight(e.Graphics)
            YCo_ordinate = e.MarginBounds.Top()
            LeftMarg = e.MarginBounds.Left()
            ' Counters and totals are reset here because these fields keep their values from any
            ' earlier print run on this form.
            Page = 1
            RepSection = 1 : TotReceived = 0 : TotPayment = 0
            TotCVchr = 0 : TotCVchrAmt = 0 : TotFVchr = 0
            '----------------------------------------------      Report Header    ----------------------------------------------
            MyTempFont = Nothing : MyTempFont = New Font("Verdana", 20, FontStyle.Regular, GraphicsUnit.Pixel)
            ' The title is centred in a box 700 units wide that starts at x = 100.
            e.Graphics.DrawString("Fee Transaction By " & cmbVoucher.Text, MyTempFont, Brushes.Black, New RectangleF(100, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CentreAline)
            YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("From Date : " & Format(dtFrom.Value, "dd-MMM-yyyy") & " To : " & Format(dtTo.Value, "dd-MMM-yyyy"), MyFont, Brushes.Black, New RectangleF(100, YCo_ordinate, 700, MyFont.GetHeight(e.Graphics)), CentreAline)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("By User : " & lblUserName.Text & " (" & Trim(cmbUser.Text) & ")", MyFont, Brushes.Black, New RectangleF(100, YCo_ordinate, 700, MyFont.GetHeight(e.Graphics)), CentreAline)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            ' Clearing IsReportHeader makes later pages skip this block and go on reading the open
            ' reader.
            IsReportHeader = False
        End If
        If RepSection = 1 Then
            ' Column headings print at the top of each page in section 1; a page break sets
            ' IsPageHeader back to True.
            If IsPageHeader = True Then
                e.Graphics.DrawString("Fee Receipt Details :-                                                                                              Page : " & Page & " ", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("=============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("(B.No)V.No.|Can.Vchr.|Date             |Received By                                              |  Amount(Rs.)", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("=============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                IsPageHeader = False
            End If
        End If
        Do While dtRd1.Read()
            ' A matching P_ChequeDDInfo row means payment by Online, DD or Cheque for PayType O, D
            ' or C; no row means Cash.
            cmd = New OleDb.OleDbCommand("Select VType,VNo,PayType,CheqDDNo,Dated,BankName,InFavorOf From P_ChequeDDInfo Where VNo=" & dtRd1.GetInt64(0) & " And VType=" & dtRd1.GetByte(1) & " ", MyConnG)
            dtRd = cmd.ExecuteReader
            If dtRd.Read Then
                If Trim(dtRd.GetString(2)) = "O" Then
                    PayMode = "Online"
                ElseIf Trim(dtRd.GetString(2)) = "D" Then
                    PayMode = "DD"
                ElseIf Trim(dtRd.GetString(2)) = "C" Then
                    PayMode = "Cheque"
                End If
            Else
                PayMode = "Cash"
            End If
            dtRd.Close()
            cmd = Nothing : dtRd = Nothing
            ' Columns are "(book)serial" at the left margin, cancelled YES/NO at +100, date at
            ' +170, name with registration number, type tag and pay mode at +285, and the amount
            ' right-aligned in a 100-wide box at +650.
            e.Graphics.DrawString("(" & Trim(Str(dtRd1.GetInt16(5))) & ")" & dtRd1.GetInt64(6), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            If Trim(dtRd1.GetString(4)) = "C" Then
                e.Graphics.DrawString("YES", MyFont, Brushes.Black, LeftMarg + 100, YCo_ordinate)
                TotCVchr = TotCVchr + 1
            Else
                e.Graphics.DrawString("NO", MyFont, Brushes.Black, LeftMarg + 100, YCo_ordinate)
                TotFVchr = TotFVchr + 1
            End If
            e.Graphics.DrawString(Format(dtRd1.GetDateTime(2), "dd-MMM-yyyy"), MyFont, Brushes.Black, LeftMarg + 170, YCo_ordinate)
            ' The tag is R for enrollment type "Regular" and P for any other type, with "-Ex"
            ' added for ex-students; for example, Regular with IsExStudent 'Y' prints "[R-Ex]".
            e.Graphics.DrawString(Trim(dtRd1.GetString(7)) & " (" & dtRd1.GetInt64(3) & ")" & " [" & IIf(Trim(dtRd1.GetString(8)) = "Regular", "R", "P") & IIf(Trim(dtRd1.GetString(9)) = "Y", "-Ex", "") & "] " & PayMode, MyFont, Brushes.Black, LeftMarg + 285, YCo_ordinate)
            tmpAmt = NetAmountReceived(dtRd1.GetInt64(0), dtRd1.GetByte(1))
            ' Amounts of cancelled vouchers go to TotCVchrAmt and all others to TotReceived, so
            ' each amount is counted in exactly one of them.
            If Trim(dtRd1.GetString(4)) = "C" Then
                TotCVchrAmt = TotCVchrAmt + tmpAmt
            Else
                TotReceived = TotReceived + tmpAmt
            End If
            e.Graphics.DrawString(FormatNum(tmpAmt, 2), MyFont, Brushes.Black, New RectangleF(LeftMarg + 650, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            ' If one more line would cross the bottom margin, another page is requested and the
            ' sub returns. The next call skips the title and resumes the loop at the next row,
            ' because dtRd1 has already moved past this one. For example, with Y at 1000, a line
            ' height of 18 and a bottom margin at 1010, 1018 > 1010 forces the break.
            If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                IsPageHeader = True
                e.HasMorePages = True
                YCo_ordinate = e.MarginBounds.Top
                Page = Page + 1
                Exit Sub
            End If
        Loop
        ' The totals block and footer take seven more lines; if they would cross the bottom
        ' margin, they go to a new page that starts with the column headings.
        If RepSection = 1 AndAlso YCo_ordinate + HeightOfNextLine * 7 > e.MarginBounds.Bottom Then
            IsPageHeader = True
            e.HasMorePages = True
            YCo_ordinate = e.MarginBounds.Top
            Page = Page + 1
            Exit Sub
        End If
        ' The grand total is the genuine total plus the cancelled total; for example, 5000 genuine
        ' and 300 cancelled print 5300.
        If RepSection = 1 Then
            e.Graphics.DrawString("=============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            MyTempFont = Nothing : MyTempFont = New Font("Verdana", 15, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Total Number of Vouchers        : " & TotCVchr + TotFVchr, MyTempFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Grand Total Amount        :", MyTempFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)
            e.Graphics.DrawString(FormatNum(TotReceived + TotCVchrAmt, 2), MyTempFont, Brushes.Black, New RectangleF(LeftMarg + 580, YCo_ordinate, 170, MyFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Number of Cancelled Vouchers : " & TotCVchr, MyTempFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Cancelled Rece. Amt.       :", MyTempFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)
            e.Graphics.DrawString(FormatNum(TotCVchrAmt, 2), MyTempFont, Brushes.Black, New RectangleF(LeftMarg + 580, YCo_ordinate, 170, MyFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Number of Gunuine Vouchers   : " & TotFVchr, MyTempFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Total Gunuine Rece. Amt.:", MyTempFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)
            e.Graphics.DrawString(FormatNum(TotReceived, 2), MyTempFont, Brushes.Black, New RectangleF(LeftMarg + 580, YCo_ordinate, 170, MyFont.GetHeight(e.Graphics)), RightAline)

            YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
            ' Once RepSection is 2, the page-header and seven-line checks no longer apply during
            ' this run.
            RepSection = 2 : IsPageHeader = True
        End If
        ' The footer rule, company name and the two company address lines joined by a comma print
        ' once, at the end of the report.
        e.Graphics.DrawString("=============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate += MyFont.GetHeight(e.Graphics)
        e.Graphics.DrawString(Trim(G__COMPANYNAME), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate += MyFont.GetHeight(e.Graphics)
        e.Graphics.DrawString(Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate += MyFont.GetHeight(e.Graphics)
        ' Resetting the flags and closing the connection lets the next print, such as printing
        ' from the preview, start again from the title with a new query.
        IsReportHeader = True : IsPageHeader = True
        cmd1 = Nothing : dtRd1 = Nothing
        MyConnG.Close()
    End Sub

    Private Sub PrintReport()
        ' The flags are reset before every run so that PD_PrintPage starts with the first-page
        ' block.
        IsReportHeader = True : IsPageHeader = True
        IsReportFooter = False : IsPageFooter = False
        ' RightAline is set to Far, so amounts drawn with it are right-aligned in their box.
        RightAline.Alignment = StringAlignment.Far : CentreAline.Alignment = StringAlignment.Center
        ' The left and top margins and the page length come from the PR_CTR_LM, PR_CTR_TM and
        ' PR_CTR_PL settings; the bottom margin is fixed at 100.
        PD.DefaultPageSettings.Margins.Left = GetEnvironment("PR_CTR_LM", "**")
        PD.DefaultPageSettings.Margins.Top = GetEnvironment("PR_CTR_TM", "**")
        PD.DefaultPageSettings.Margins.Bottom = 100
        ' PaperSize measures in hundredths of an inch, so the page is 8.5 inches wide and as long
        ' as the stored page length.
        PD.DefaultPageSettings.PaperSize = New Printing.PaperSize("FullPage", 850, GetEnvironment("PR_CTR_PL", "**"))
        PP.Document = PD
        ' With G__SHOWPRINTPREVIEW set to "Y", the report opens in the preview dialog PP;
        ' otherwise it goes straight to the printer.
        If Trim(G__SHOWPRINTPREVIEW) = "Y" Then
            PP.ShowDialog()
        Else
            PP.Document.Print()
        End If
    End Sub
    ''' <summary>
    ''' Returns the deposits on heads whose FH_Type is not 'C', minus the deposits on 'C' heads, for
    ''' one voucher; for example, 1200 on other heads and 200 on 'C' heads gives 1000.
    ''' </summary>
    Private Function NetAmountReceived(ByVal VNo As Long, ByVal VType As Byte) As Double
        Dim MyConn As Object = New OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim CVchrNetAmount, FVchrNetAmount As Double

        MyConn.ConnectionString = ConString
        MyConn.Open()
        cmd = New OleDb.OleDbCommand("Select Sum(Amt_Deposited) From P_FeeVoucherDetails Where V_No=" & VNo & " And V_Type=" & VType & " And FH_Code In ( Select FH_Code From P_FeeHeads Where FH_Type = 'C') ", MyConn)
        ' A voucher with no 'C'-head rows gives a DBNull Sum; converting it to Double throws, and
        ' the Catch turns that part into 0.
        Try : CVchrNetAmount = cmd.ExecuteScalar : Catch ex As Exception : CVchrNetAmount = 0 : End Try : cmd = Nothing
        cmd = New OleDb.OleDbCommand("Select Sum(Amt_Deposited) From P_FeeVoucherDetails Where V_No=" & VNo & " And V_Type=" & VType & " And FH_Code In ( Select FH_Code From P_FeeHeads Where FH_Type <> 'C') ", MyConn)
        ' With no rows on the other heads, this Sum is DBNull too and that part becomes 0.
        Try : FVchrNetAmount = cmd.ExecuteScalar : Catch ex As Exception : FVchrNetAmount = 0 : End Try
        NetAmountReceived = FVchrNetAmount - CVchrNetAmount

        MyConn.Close()
    End Function

    Private Sub cmdSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        ' The form grows to height 582 to show the setup fields, which are filled with the stored
        ' values; Setup stays disabled until Save.
        Me.Height = 582 : cmdSetup.Enabled = False : txtTopMargin.Text = GetEnvironment("PR_CTR_TM", "**") : txtLeftMargin.Text = GetEnvironment("PR_CTR_LM", "**") : txtPageLength.Text = GetEnvironment("PR_CTR_PL", "**")
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Numeric input is kept in range: a top margin above 150 is saved as 150, and a page
        ' length below 550 is saved as 550.
        If IsNumeric(txtTopMargin.Text) AndAlso txtTopMargin.Text > 150 Then txtTopMargin.Text = 150
        If IsNumeric(txtPageLength.Text) AndAlso txtPageLength.Text < 550 Then txtPageLength.Text = 550
        ' Blank fields are skipped, so their stored settings stay as they were.
        If Trim(txtTopMargin.Text) <> "" Then SetEnvironment("PR_CTR_TM", Trim(txtTopMargin.Text), "**", "")
        If Trim(txtLeftMargin.Text) <> "" Then SetEnvironment("PR_CTR_LM", Trim(txtLeftMargin.Text), "**", "")
        If Trim(txtPageLength.Text) <> "" Then SetEnvironment("PR_CTR_PL", Trim(txtPageLength.Text), "**", "")
        ' The form shrinks back to height 391, hiding the setup fields again.
        Me.Height = 391 : cmdSetup.Enabled = True

    End Sub

    Private Sub txtLeftMargin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLeftMargin.KeyPress
        Dim keyascvalue As Short
        keyascvalue = Asc(e.KeyChar)
        ' GetDigit gets the key code for an unsigned integer field; if the code comes back as 0,
        ' the key is swallowed.
        GetDigit(txtLeftMargin.Text, keyascvalue, Mode.Unsignedint)
        e.KeyChar = Chr(keyascvalue)
        If keyascvalue = 0 Then e.Handled = True
    End Sub

    Private Sub txtPageLength_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPageLength.KeyPress
        Dim keyascvalue As Short
        keyascvalue = Asc(e.KeyChar)
        ' The page-length box uses the same unsigned-integer key filter as the left margin.
        GetDigit(txtPageLength.Text, keyascvalue, Mode.Unsignedint)
        e.KeyChar = Chr(keyascvalue)
        If keyascvalue = 0 Then e.Handled = True
    End Sub

    Private Sub txtTopMargin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTopMargin.KeyPress
        Dim keyascvalue As Short
        keyascvalue = Asc(e.KeyChar)
        ' The top-margin box uses the same unsigned-integer key filter.
        GetDigit(txtTopMargin.Text, keyascvalue, Mode.Unsignedint)
        e.KeyChar = Chr(keyascvalue)
        If keyascvalue = 0 Then e.Handled = True
    End Sub
End Class
