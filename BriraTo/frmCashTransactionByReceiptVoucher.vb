' Prints or previews a report of receipt voucher detail rows within a date range, for one user or
' for all users, through the PrintDocument PD and the preview PP. PrintReport resets the header
' flags and applies page settings read from stored environment values, then starts the job. On its
' first call in a job, PD_PrintPage checks permission and the admin lock date, opens MyConnG and
' runs the query. It then keeps the reader dtRd1 open across pages, so each later page call
' resumes reading where the previous page stopped. After the last row it prints the totals block,
' resets the flags and closes the connection, and PD_EndPrint closes the reader and connection as
' well. The setup buttons show, clamp and store the margin and page length values that PrintReport
' uses.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports DatabaseLibrary
Imports CommonLibrary


Public Class frmCashTransactionByReceiptVoucher
    ''' <summary>
    ''' Perm is read only for its Print flag in PD_PrintPage, and printing needs that flag to be
    ''' "Y".
    ''' </summary>
    Dim Perm As New PermissionOnCCC(200)
    ''' <summary>
    ''' Both dates are set to the current date at load and only seed the two date pickers.
    ''' </summary>
    Dim dtFromDate, dtToDate As DateTime

    'Printing Related Variables
    Dim Page As Long
    ''' <summary>
    ''' MyFont is the 12-pixel body font, while MyTempFont is recreated for the 20-pixel title and
    ''' then for the 15-pixel bold totals.
    ''' </summary>
    Dim MyFont, MyTempFont As Font
    ''' <summary>
    ''' IsReportHeader marks the first PrintPage call of a job, and IsPageHeader marks that the
    ''' column header must be drawn at the top of the current page.
    ''' </summary>
    Dim IsReportHeader, IsPageHeader, IsReportFooter, IsPageFooter As Boolean
    Dim LinePerPage As Single
    ''' <summary>
    ''' YCo_ordinate is the running pen position on the current page and returns to the top margin
    ''' at each new page; HeightOfNextLine is the body line height used by the page-break test.
    ''' </summary>
    Dim YCo_ordinate, LeftMarg, RightMarg, HeightOfNextLine As Single
    Dim RightAline As New StringFormat
    ''' <summary>
    ''' Set to 1 at the start of each job, and the page header is drawn only while it is 1.
    ''' </summary>
    Dim RepSection As Byte
    ''' <summary>
    ''' TotReceived sums amounts of rows not flagged "C", TotCVchrAmt sums amounts of rows flagged
    ''' "C", and tmpAmt holds the current row's amount.
    ''' </summary>
    Dim TotReceived, TotPayment, tmpAmt As Double
    ''' <summary>
    ''' MyConnG and dtRd1 are form-level because one report spans several PrintPage calls, and the
    ''' open reader carries the position between pages.
    ''' </summary>
    Dim MyConnG = New OleDbConnection
    Dim cmd1 As OleDbCommand
    Dim dtRd1 As OleDbDataReader
    Dim cmd2 As OleDbCommand
    Dim dtRd2 As OleDbDataReader
    ''' <summary>
    ''' TotCVchr and TotFVchr count distinct vouchers rather than detail rows.
    ''' </summary>
    Dim TotCVchr As Integer
    Dim TotCVchrAmt As Double
    Dim TotFVchr As Integer
    ''' <summary>
    ''' tmpVno and tmpVType hold the previous row's voucher key, so a voucher with several detail
    ''' rows is counted only once.
    ''' </summary>
    Dim tmpVno As Long
    Dim tmpVType As Byte
    Dim PayMode As String
    Dim cmd As OleDbCommand
    Dim dtRd As OleDbDataReader

    ''' <summary>
    ''' Fills the user list with "All" and then the ids of active users, preselects the current
    ''' user, and sets both dates to the current date.
    ''' </summary>
    Private Sub frmCashTransactionByReceiptVoucher_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim MyConn As Object
        Dim cmd As OleDbCommand
        Dim dtRd As OleDbDataReader


        MyConn = New OleDbConnection
        MyConn.ConnectionString = DatabaseLibrary.ConString
        MyConn.Open()

        dtFromDate = G__CUR_DATE
        dtToDate = G__CUR_DATE

        'Filling User Id in Combobox
        cmd = New OleDbCommand("Select U_ID From P_User Where Active='Y'", MyConn)
        dtRd = cmd.ExecuteReader
        ' "All" is matched by its text in PD_PrintPage, where it drops the UserCode filter from
        ' the query.
        cmbUser.Items.Add("All")
        Do While dtRd.Read
            cmbUser.Items.Add(Trim(dtRd.GetString(0)))
        Loop
        cmd = Nothing
        dtRd = Nothing

        cmbUser.Text = Trim(G__CURRENT_UID)
        lblUserName.Text = G__CURRENT_UNAME

        'Set Form Control
        dtFrom.Value = dtFromDate
        dtTo.Value = dtToDate
        dtFrom.Focus()
        MyConn.Close()
    End Sub

    Private Sub frmCashTransactionByReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Escape closes the form, and Enter is turned into a Tab so focus moves to the next
        ' control.
        If KeyAscii = vbKeyEscape Then
            ExitPoint()
        ElseIf KeyAscii = vbKeyReturn Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub

    ''' <summary>
    ''' Shows the name of the chosen user id. OleDb binds the "?" placeholder by position, so the
    ''' parameter name is not used. For "All" no row matches, ExecuteScalar returns Nothing, and
    ''' Trim turns that into an empty label.
    ''' </summary>
    Private Sub cmbUser_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUser.SelectedValueChanged
        Dim MyConn As Object
        Dim cmd As OleDbCommand

        MyConn = New OleDbConnection
        MyConn.ConnectionString = DatabaseLibrary.ConString
        MyConn.Open()

        'Get User Name 
        cmd = New OleDbCommand("Select U_Name From P_User Where U_ID=?", MyConn)
        cmd.Parameters.Add(New OleDbParameter("@U_ID", Trim(cmbUser.Text)))
        lblUserName.Text = Trim(cmd.ExecuteScalar)
        cmd = Nothing

        MyConn.Close()
    End Sub

    Private Sub cmdShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdShow.Click

        ' A range of a single day is allowed, because only a To date earlier than the From date is
        ' rejected.
        If dtTo.Value < dtFrom.Value Then
            MsgBox("Invalid Date Range.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Exit Sub
        End If
        PrintReport()
    End Sub

    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage

        ' This block runs once per job. It does the checks, opens the query and draws the report
        ' title. Later page calls skip it and continue reading from dtRd1.
        If IsReportHeader = True Then
            If Perm.Print <> "Y" Then
                MsgBox("You are not authorised to print this report.", MsgBoxStyle.Information)
                Exit Sub
            End If
            '**********************************************
            'Administration Lock Check
            '***********************************************
            If dtFrom.Value <= G__ADMIN_LOCK_DATE And Trim(G__CURRENT_UTYPE) <> "A" Then
                MsgBox("You Can't See The Report Before The Admin Lock Date. Meet administrator to unlock it.", MsgBoxStyle.Critical)
                dtFrom.Focus()
                Exit Sub
            End If
            '*****************************************************
            'Open Connection
            '*****************************************************
            MyConnG.ConnectionString = DatabaseLibrary.ConString
            MyConnG.Open()
            ' The two queries differ only in the UserCode filter. Dates are embedded as literals
            ' built for the database environment, while the user code is passed as a positional
            ' parameter.
            If Trim(cmbUser.Text) = "All" Then
                ' The ordering by V_No and V_Type keeps all detail rows of one voucher together,
                ' which the voucher counting below relies on.
                cmd1 = New OleDbCommand("Select P_ReceiptVoucher.V_No,P_ReceiptVoucher.V_Type,V_Date,Reg_No," & _
                "StudentName,RC_Code,Amount,Flag,VSrNo From P_ReceiptVoucher,P_ReceiptVoucherDetails Where " & _
                " P_ReceiptVoucher.V_No=P_ReceiptVoucherDetails.V_No And P_ReceiptVoucher.V_Type=P_ReceiptVoucherDetails.V_Type And V_Date >=" & _
                MakeDateConstForDisp(dtFrom.Value, G__DATABASE_ENV) & _
                " And V_Date <=" & MakeDateConstForDisp(dtTo.Value, G__DATABASE_ENV) & _
               " Order By P_ReceiptVoucher.V_No,P_ReceiptVoucher.V_Type", MyConnG)
            Else
                cmd1 = New OleDbCommand("Select P_ReceiptVoucher.V_No,P_ReceiptVoucher.V_Type,V_Date,Reg_No," & _
                "StudentName,RC_Code,Amount,Flag,VSrNo From P_ReceiptVoucher,P_ReceiptVoucherDetails Where " & _
                " P_ReceiptVoucher.V_No=P_ReceiptVoucherDetails.V_No And P_ReceiptVoucher.V_Type=P_ReceiptVoucherDetails.V_Type And V_Date >=" & _
                MakeDateConstForDisp(dtFrom.Value, G__DATABASE_ENV) & _
                " And V_Date <=" & MakeDateConstForDisp(dtTo.Value, G__DATABASE_ENV) & _
               " And UserCode=? Order By P_ReceiptVoucher.V_No,P_ReceiptVoucher.V_Type", MyConnG)
                cmd1.Parameters.Add(New OleDbParameter("@UserCode", Trim(cmbUser.Text)))
            End If
            ' The reader stays open after this call returns, so the next page call reads on from
            ' the same row position.
            dtRd1 = cmd1.ExecuteReader
            'SetUP the Font For Report
            MyFont = Nothing
            MyFont = New Font("Verdana", 12, FontStyle.Regular, GraphicsUnit.Pixel)
            HeightOfNextLine = MyFont.GetHeight(e.Graphics)
            YCo_ordinate = e.MarginBounds.Top
            LeftMarg = e.MarginBounds.Left

            ' Totals, counters and the previous-voucher key are reset here once per job, not once
            ' per page.
            Page = 1
            RepSection = 1
            TotReceived = 0
            TotPayment = 0
            TotCVchr = 0
            TotCVchrAmt = 0
            TotFVchr = 0
            tmpVno = 0
            tmpVType = 0
            '*****************************************************************

            'Print Report and Page Header
            '****************************************************************
            MyTempFont = Nothing
            MyTempFont = New Font("Verdana", 20, FontStyle.Regular, GraphicsUnit.Pixel)
            '****************************************************************
            'Report Cotainer Header 
            '***************************************************************
            'Heading
            e.Graphics.DrawString("Fee Transaction By Receipt Voucher", MyTempFont, Brushes.Black, LeftMarg + 190, YCo_ordinate)
            YCo_ordinate += MyTempFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("From Date : " & Format(dtFrom.Value, "dd-MMM-yyyy") & " To : " & Format(dtTo.Value, "dd-MMM-yyyy"), MyFont, Brushes.Black, LeftMarg + 210, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("By User : " & lblUserName.Text & " (" & Trim(cmbUser.Text) & ")", MyFont, Brushes.Black, LeftMarg + 250, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            '*******************************************
            IsReportHeader = False
        End If
        '*****************************************************
        'Printed Report
        '*****************************************************
        If RepSection = 1 Then
            ' The column header is drawn at the top of the first page and again after each page
            ' break, because both paths set IsPageHeader to True.
            If IsPageHeader = True Then

                'Page Header
                '***********************************************
                e.Graphics.DrawString("Receipt Details :-                                                                                                                          Page : " & Page & " ", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("Vch.No.   |Can.Vchr.|Date         |Received By                                         |Received Against                   |  Amount(Rs.)", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                IsPageHeader = False
            End If
        End If
        ' Read advances the shared reader, so after a page break this loop continues with the row
        ' after the last one printed.
        Do While dtRd1.Read
            ' A matching row in P_ChequeDDInfo means a non-cash payment: for example, PayType "D"
            ' gives "DD". With no row at all, the payment mode is "Cash".
            cmd = New OleDbCommand("Select VType,VNo,PayType,CheqDDNo,Dated,BankName,InFavorOf From P_ChequeDDInfo Where VNo=" & dtRd1.GetInt64(0) & " And VType=" & dtRd1.GetByte(1) & " ", MyConnG)
            dtRd = cmd.ExecuteReader
            If dtRd.Read = True Then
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
            cmd = Nothing
            dtRd = Nothing

            'Voucher and Date Print
            e.Graphics.DrawString(dtRd1.GetInt64(8), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            If Trim(dtRd1.GetString(7)) = "C" Then
                e.Graphics.DrawString("YES", MyFont, Brushes.Black, LeftMarg + 70, YCo_ordinate)
                ' For rows with keys (5,1), (5,1) and (6,1), only the first and third rows change
                ' the key and count. So each voucher is counted once, in the group chosen by its
                ' first row's flag.
                If tmpVno <> dtRd1.GetInt64(0) Or tmpVType <> dtRd1.GetByte(1) Then
                    TotCVchr += 1
                End If
            Else
                e.Graphics.DrawString("NO", MyFont, Brushes.Black, LeftMarg + 70, YCo_ordinate)
                If tmpVno <> dtRd1.GetInt64(0) Or tmpVType <> dtRd1.GetByte(1) Then
                    TotFVchr += 1
                End If
            End If
            tmpVno = dtRd1.GetInt64(0)
            tmpVType = dtRd1.GetByte(1)
            e.Graphics.DrawString(Format(dtRd1.GetDateTime(2), "dd-MMM-yy"), MyFont, Brushes.Black, LeftMarg + 120, YCo_ordinate)
            'Reg No And Student Name
            e.Graphics.DrawString(Trim(dtRd1.GetString(4)) & " (" & dtRd1.GetInt64(3) & ") " & PayMode, MyFont, Brushes.Black, LeftMarg + 205, YCo_ordinate)
            'Discription Name 
            e.Graphics.DrawString(GetRC_DescToRC_Code(dtRd1.GetString(5)), MyFont, Brushes.Black, LeftMarg + 460, YCo_ordinate)
            'Amount 
            tmpAmt = dtRd1.GetDouble(6)

            ' Cancelled amounts stay out of the genuine total and appear only in the cancelled and
            ' grand totals.
            If Trim(dtRd1.GetString(7)) = "C" Then
                TotCVchrAmt += tmpAmt
            Else
                TotReceived += tmpAmt
            End If
            ' RightAline is right-aligned, so amounts end at LeftMarg + 750 and their decimals line
            ' up.
            e.Graphics.DrawString(FormatNum(tmpAmt, 2), MyFont, Brushes.Black, New RectangleF(LeftMarg + 650, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            'Next Page
            If (YCo_ordinate + HeightOfNextLine) > (e.MarginBounds.Bottom) Then
                IsPageHeader = True
                e.HasMorePages = True
                YCo_ordinate = e.MarginBounds.Top
                Page = Page + 1
                Exit Sub
            End If
        Loop
        ' The totals block takes about five lines; when it does not fit, it goes to a new page.
        If YCo_ordinate + 5 * HeightOfNextLine > e.MarginBounds.Bottom Then
            IsPageHeader = True
            e.HasMorePages = True
            YCo_ordinate = e.MarginBounds.Top
            Page = Page + 1
            Exit Sub
        End If
        e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate += MyFont.GetHeight(e.Graphics)
        'Amount Summary Section
        MyTempFont = Nothing
        MyTempFont = New Font("Verdana", 15, FontStyle.Bold, GraphicsUnit.Pixel)
        ' The voucher total is the distinct cancelled count plus the distinct genuine count, and
        ' the grand amount is both sums added together.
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
        'Print Footer
        IsReportHeader = True
        IsPageHeader = True
        cmd1 = Nothing
        dtRd1 = Nothing
        cmd2 = Nothing
        dtRd2 = Nothing
        MyConnG.Close()

    End Sub

    ''' <summary>
    ''' Closes the reader and the connection when a job ends. This also covers a job whose rows were
    ''' not all read.
    ''' </summary>
    Private Sub PD_EndPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles PD.EndPrint
        If dtRd1 IsNot Nothing Then dtRd1.Close()
        dtRd1 = Nothing
        MyConnG.Close()
    End Sub
    ''' <summary>
    ''' Sets the header flags and right alignment before the first PrintPage call, then applies the
    ''' page setup and either previews or prints.
    ''' </summary>
    Private Sub PrintReport()
        IsReportHeader = True
        IsPageHeader = True
        IsReportFooter = False
        IsPageFooter = False
        RightAline.Alignment = StringAlignment.Far

        ' The stored margin values are strings, converted implicitly when assigned. The bottom
        ' margin is fixed at 100.
        PD.DefaultPageSettings.Margins.Left = GetEnvironment("PR_CTR_LM", "**")
        PD.DefaultPageSettings.Margins.Top = GetEnvironment("PR_CTR_TM", "**")
        PD.DefaultPageSettings.Margins.Bottom = 100
        ' PaperSize uses hundredths of an inch, so the width is 8.5 inches, and the length comes
        ' from the stored PR_CTR_PL value.
        PD.DefaultPageSettings.PaperSize = New PaperSize("FullPage", 850, GetEnvironment("PR_CTR_PL", "**"))
        PP.Document = PD

        If Trim(G__SHOWPRINTPREVIEW) = "Y" Then
            PP.ShowDialog()
        Else
            PP.Document.Print()
        End If
    End Sub

    ''' <summary>
    ''' Enlarges the form to show the setup fields and loads them from the stored environment
    ''' values.
    ''' </summary>
    Private Sub cmdSetup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        Me.Height = 456
        cmdSetup.Enabled = False
        txtTopMargin.Text = GetEnvironment("PR_CTR_TM", "**")
        txtLeftMargin.Text = GetEnvironment("PR_CTR_LM", "**")
        txtPageLength.Text = GetEnvironment("PR_CTR_PL", "**")
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        ' The top margin is capped at 150 and the page length is raised to at least 550. For
        ' example, a top of 200 is saved as 150, and a length of 400 is saved as 550. Comparisons
        ' use implicit string-to-number conversion.
        If Trim(txtTopMargin.Text) <> "" AndAlso txtTopMargin.Text > 150 Then
            txtTopMargin.Text = 150
        End If

        If Trim(txtPageLength.Text) <> "" AndAlso txtPageLength.Text < 550 Then
            txtPageLength.Text = 550
        End If
        ' An empty field leaves its stored value unchanged.
        If Trim(txtTopMargin.Text) <> "" Then
            SetEnvironment("PR_CTR_TM", Trim(txtTopMargin.Text), "**", "")
        End If
        If Trim(txtLeftMargin.Text) <> "" Then
            SetEnvironment("PR_CTR_LM", Trim(txtLeftMargin.Text), "**", "")
        End If
        If Trim(txtPageLength.Text) <> "" Then
            SetEnvironment("PR_CTR_PL", Trim(txtPageLength.Text), "**", "")
        End If
        ' Shrinks the form back to hide the setup fields and re-enables the setup button.
        Me.Height = 267
        cmdSetup.Enabled = True

    End Sub

    Private Sub txtLeftMargin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLeftMargin.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' The key is checked by GetDigit in unsigned-integer mode, and a KeyAscii of 0 afterwards
        ' marks the key press as handled so it is dropped.
        GetDigit(txtLeftMargin.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtPageLength_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPageLength.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtPageLength.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtTopMargin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTopMargin.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtTopMargin.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
End Class
