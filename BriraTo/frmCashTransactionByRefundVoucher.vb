Imports System.Drawing.Printing
Public Class frmCashTransactionByRefundVoucher
    ''' <summary>
    ''' Perm.Print must be "Y" before PD_PrintPage draws anything. The constructor argument is
    ''' passed as it stands.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(200)

#Region "Print Variables..."

    ''' <summary>
    ''' Print state is kept at form level because PD_PrintPage runs once per page and must carry
    ''' totals, the page count and the open reader from one page to the next.
    ''' </summary>
    Dim dtFromDate As Date, dtToDate As Date
    Dim Page As Long
    Dim MyFont, MyTempFont As Font
    Dim IsReportHeader As Boolean, IsPageHeader As Boolean, IsReportFooter As Boolean, IsPageFooter As Boolean
    Dim LinePerPage As Single, YCo_ordinate As Single, LeftMarg As Single, RightMarg As Single, HeightOfNextLine As Single
    Dim RightAline As New StringFormat, CentreAline As New StringFormat
    ''' <summary>
    ''' RepSection is 1 while voucher rows and the totals block are still to print, and 2 once the
    ''' totals are drawn. TotReceived sums non-cancelled amounts and TotCVchrAmt sums cancelled
    ''' ones.
    ''' </summary>
    Dim RepSection As Byte, TotReceived As Double, TotPayment As Double, tmpAmt As Double
    ''' <summary>
    ''' The connection and reader stay open across PrintPage calls, so each new page resumes at the
    ''' next unread row.
    ''' </summary>
    Dim MyConnG = New OleDb.OleDbConnection
    Dim cmd2 As OleDb.OleDbCommand
    Dim dtRd2 As OleDb.OleDbDataReader
    ''' <summary>
    ''' TotCVchr and TotFVchr count distinct voucher numbers. tmpVno holds the last V_No seen so
    ''' that repeated rows are not counted twice.
    ''' </summary>
    Dim TotCVchr As Integer, TotCVchrAmt As Double, TotFVchr As Integer
    Dim tmpVno As Long

#End Region

    ''' <summary>
    ''' Both date pickers default to G__CUR_DATE. The user list starts with "All", followed by every
    ''' active U_ID.
    ''' </summary>
    Private Sub frmCashTransactionByRefundVoucher_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim conn = New OleDb.OleDbConnection
        conn.ConnectionString = ConString
        conn.Open()
        dtFromDate = G__CUR_DATE
        dtToDate = G__CUR_DATE
        Dim cmd As New OleDb.OleDbCommand("Select U_ID From P_User Where Active='Y'", conn)
        Dim rd As OleDb.OleDbDataReader = cmd.ExecuteReader
        cmbUser.Items.Add("All")
        While rd.Read
            cmbUser.Items.Add(Trim(rd.GetString(0)))
        End While
        cmd = Nothing
        rd = Nothing
        ' The current user is preselected and the name label is filled directly, so it shows a
        ' name before the combo is ever changed.
        cmbUser.Text = Trim(G__CURRENT_UID)
        lblUserName.Text = G__CURRENT_UNAME
        dtFrom.Value = dtFromDate : dtTo.Value = dtToDate
        dtFrom.Focus()
        conn.Close()
    End Sub

    ''' <summary>
    ''' Escape closes the form, and Enter is turned into a Tab so focus moves to the next control.
    ''' </summary>
    Private Sub frmCashTransactionByRefundVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = Windows.Forms.Keys.Escape Then
            Call ExitPoint()
        ElseIf KeyAscii = Windows.Forms.Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        ' A zero key code marks the key as handled, which drops it.
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Call ExitPoint()
    End Sub

    ''' <summary>
    ''' When no row matches, as for "All" unless a user has that ID, ExecuteScalar returns Nothing,
    ''' so Trim yields an empty label.
    ''' </summary>
    Private Sub cmbUser_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUser.SelectedValueChanged
        Dim conn = New OleDb.OleDbConnection
        conn.ConnectionString = ConString
        conn.Open()
        Dim cmd As New OleDb.OleDbCommand("Select U_Name From P_User Where U_ID=?", conn)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@U_ID", Trim(cmbUser.Text)))
        lblUserName.Text = Trim(cmd.ExecuteScalar)
        cmd = Nothing
        conn.Close()
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ' The end date may equal the start date, which gives a single day. Only an end date before
        ' the start is rejected.
        If dtTo.Value < dtFrom.Value Then MsgBox("Invalid Date Range.", MsgBoxStyle.Critical) : dtTo.Focus() : Exit Sub
        Call PrintReport()
    End Sub

    ''' <summary>
    ''' The first call draws the report header and opens the reader. Each later call continues the
    ''' rows until the page is full. The last call draws the totals and the footer, then resets the
    ''' flags.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        If IsReportHeader = True Then
            ' If either check fails, the sub exits with nothing drawn and HasMorePages left False.
            ' IsReportHeader stays True, so the next print run checks again.
            If Perm.Print <> "Y" Then
                MsgBox("You are not authorised to print this report.", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' Users whose type is not "A" cannot report from a date on or before the admin lock
            ' date.
            If dtFrom.Value <= G__ADMIN_LOCK_DATE And Trim(G__CURRENT_UTYPE) <> "A" Then
                MsgBox("You Can't See The Report Before The Admin Lock Date. Meet administrator to unlock it.", MsgBoxStyle.Critical)
                dtFrom.Focus()
                Exit Sub
            End If

            ' Any reader or connection left open by an earlier run is closed before a new query is
            ' opened.
            If dtRd2 IsNot Nothing Then dtRd2.Close()
            If MyConnG.State <> System.Data.ConnectionState.Closed Then MyConnG.Close()
            MyConnG.ConnectionString = ConString
            MyConnG.Open()

            ' Rows are ordered by book and serial number, and that order drives both the printed
            ' sequence and the distinct-voucher counting below.
            If Trim(cmbUser.Text) = "All" Then
                cmd2 = New OleDb.OleDbCommand("Select V_No,V_Type,V_Date,Registration_No,Flag,BookNo,VSrNo From P_RefundVoucher Where V_Date >=" & MakeDateConstForDisp(dtFrom.Value, G__DATABASE_ENV) & " And V_Date <=" & MakeDateConstForDisp(dtTo.Value, G__DATABASE_ENV) & " Order By BookNo,VSrNo", MyConnG)
            Else
                cmd2 = New OleDb.OleDbCommand("Select V_No,V_Type,V_Date,Registration_No,Flag,BookNo,VSrNo From P_RefundVoucher Where V_Date >=" & MakeDateConstForDisp(dtFrom.Value, G__DATABASE_ENV) & " And V_Date <=" & MakeDateConstForDisp(dtTo.Value, G__DATABASE_ENV) & " And UserCode=? Order By BookNo,VSrNo", MyConnG)
                cmd2.Parameters.Add(New OleDb.OleDbParameter("@UserCode", Trim(cmbUser.Text)))
            End If
            dtRd2 = cmd2.ExecuteReader

            ' The fonts, margins, page number and all totals are reset here, because the same form
            ' can print the report more than once.
            MyFont = Nothing
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            HeightOfNextLine = MyFont.GetHeight(e.Graphics)
            YCo_ordinate = e.MarginBounds.Top
            LeftMarg = e.MarginBounds.Left
            Page = 1
            RepSection = 1
            TotReceived = 0 : TotPayment = 0
            TotCVchr = 0 : TotCVchrAmt = 0 : TotFVchr = 0 : tmpVno = 0
            MyTempFont = Nothing
            MyTempFont = New Font("Verdana", 20, FontStyle.Regular, GraphicsUnit.Pixel)
            ' The title and the date and user lines are centred in a 700-wide box that starts 100
            ' units from the page edge, not at the margin.
            e.Graphics.DrawString("Cash Transaction By Refund Voucher", MyTempFont, Brushes.Black, New RectangleF(100, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CentreAline)
            YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("From Date : " & Format(dtFrom.Value, "dd-MMM-yyyy") & " To : " & Format(dtTo.Value, "dd-MMM-yyyy"), MyFont, Brushes.Black, New RectangleF(100, YCo_ordinate, 700, MyFont.GetHeight(e.Graphics)), CentreAline)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("By User : " & lblUserName.Text & " (" & Trim(cmbUser.Text) & ")", MyFont, Brushes.Black, New RectangleF(100, YCo_ordinate, 700, MyFont.GetHeight(e.Graphics)), CentreAline)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            IsReportHeader = False
        End If


        ' The column header is drawn on each page while RepSection is 1. IsPageHeader is set True
        ' again whenever a page break happens.
        If RepSection = 1 Then
            If IsPageHeader = True Then
                e.Graphics.DrawString("Payment Details :-                                                                                               Page : " & Page & " ", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("=============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("(B.No)V.No.|Can.Vchr.|Date                |Payment To                                             |  Amount(Rs.)", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("=============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                IsPageHeader = False
            End If
        End If

        ' Each loop iteration draws one refund voucher row: book number and serial, cancelled
        ' flag, date, registration number with the student name, and the amount.
        Do While dtRd2.Read = True
            ' Column 5 is read as Int16 and column 6 as Int64. The book number is printed in
            ' parentheses before the serial number.
            e.Graphics.DrawString("(" & Trim(Str(dtRd2.GetInt16(5))) & ")" & dtRd2.GetInt64(6), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            ' Flag "C" marks a cancelled voucher. A voucher is counted only when its V_No differs
            ' from the previous row's. For example, V_No 101, 101, 102 counts 2, but 101, 102, 101
            ' counts 3.
            If Trim(dtRd2.GetString(4)) = "C" Then
                e.Graphics.DrawString("YES", MyFont, Brushes.Black, LeftMarg + 100, YCo_ordinate)
                If tmpVno <> dtRd2.GetInt64(0) Then TotCVchr += 1
            Else
                e.Graphics.DrawString("NO", MyFont, Brushes.Black, LeftMarg + 100, YCo_ordinate)
                If tmpVno <> dtRd2.GetInt64(0) Then TotFVchr += 1
            End If
            tmpVno = dtRd2.GetInt64(0)
            e.Graphics.DrawString(Format(dtRd2.GetDateTime(2), "dd-MMM-yyyy"), MyFont, Brushes.Black, LeftMarg + 175, YCo_ordinate)
            e.Graphics.DrawString("(" & dtRd2.GetInt64(3) & ")" & Trim(GetStudentNameToReg(dtRd2.GetInt64(3))), MyFont, Brushes.Black, LeftMarg + 300, YCo_ordinate)
            ' The row amount is the sum of refunded detail amounts for this voucher number and
            ' type, not a column of the voucher row itself.
            tmpAmt = NetAmountPayed(dtRd2.GetInt64(0), dtRd2.GetByte(1))
            If Trim(dtRd2.GetString(4)) = "C" Then
                TotCVchrAmt = TotCVchrAmt + tmpAmt
            Else
                TotReceived = TotReceived + tmpAmt
            End If
            ' RightAline has Far alignment, so amounts are right-aligned in the 100-wide box at
            ' LeftMarg + 650.
            e.Graphics.DrawString(FormatNum(tmpAmt, 2), MyFont, Brushes.Black, New RectangleF(LeftMarg + 650, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            ' The check is made after each row. When the next line would pass the bottom margin,
            ' the page ends and the reader keeps its position for the next call.
            If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                IsPageHeader = True
                e.HasMorePages = True
                YCo_ordinate = e.MarginBounds.Top
                Page = Page + 1
                Exit Sub
            End If
        Loop
        ' The totals block and footer take seven lines, so they move to a new page when they do not fit.
        If RepSection = 1 AndAlso YCo_ordinate + 7 * HeightOfNextLine > e.MarginBounds.Bottom Then
            IsPageHeader = True
            e.HasMorePages = True
            YCo_ordinate = e.MarginBounds.Top
            Page = Page + 1
            Exit Sub
        End If
        ' After the totals are drawn, RepSection becomes 2. A later call then skips both the
        ' header and the seven-line check and prints only the footer.
        If RepSection = 1 Then
            e.Graphics.DrawString("=============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            MyTempFont = Nothing
            MyTempFont = New Font("Verdana", 15, FontStyle.Bold, GraphicsUnit.Pixel)
            ' The grand total adds the cancelled and the genuine amounts, so it equals the sum of
            ' the two lines below it.
            e.Graphics.DrawString("Total Number of Vouchers        : " & TotCVchr + TotFVchr, MyTempFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Grand Total Amount        :", MyTempFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)
            e.Graphics.DrawString(FormatNum(TotReceived + TotCVchrAmt, 2), MyTempFont, Brushes.Black, New RectangleF(LeftMarg + 580, YCo_ordinate, 170, MyFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Number of Cancelled Vouchers : " & TotCVchr, MyTempFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Cancelled Paid Amt.        :", MyTempFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)
            e.Graphics.DrawString(FormatNum(TotCVchrAmt, 2), MyTempFont, Brushes.Black, New RectangleF(LeftMarg + 580, YCo_ordinate, 170, MyFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Number of Gunuine Vouchers   : " & TotFVchr, MyTempFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Total Gunuine Paid Amt. :", MyTempFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)
            e.Graphics.DrawString(FormatNum(TotReceived, 2), MyTempFont, Brushes.Black, New RectangleF(LeftMarg + 580, YCo_ordinate, 170, MyFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
            RepSection = 2
            IsPageHeader = False
        End If

        ' The footer is drawn on the last page only, because every earlier page leaves through a
        ' page break before reaching this point.
        e.Graphics.DrawString("=============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate += MyFont.GetHeight(e.Graphics)
        e.Graphics.DrawString(Trim(G__COMPANYNAME), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate += MyFont.GetHeight(e.Graphics)
        e.Graphics.DrawString(Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate += MyFont.GetHeight(e.Graphics)
        ' Setting the header flags back lets the same document print again, as when printing from
        ' the preview dialog, and start from the first row.
        IsReportHeader = True : IsPageHeader = True
        cmd2 = Nothing : dtRd2 = Nothing : MyConnG.Close()

    End Sub


    ''' <summary>
    ''' StringFormat alignments are set here and used for the centred heading and the right-aligned
    ''' amount columns.
    ''' </summary>
    Private Sub PrintReport()
        IsReportHeader = True : IsPageHeader = True
        IsReportFooter = False : IsPageFooter = False
        RightAline.Alignment = StringAlignment.Far
        CentreAline.Alignment = StringAlignment.Center

        ' The margins and page length come from stored settings. CInt needs each stored value to
        ' be numeric. The bottom margin is fixed at 100.
        PD.DefaultPageSettings.Margins.Left = CInt(GetEnvironment("PR_CTR_LM", "**"))
        PD.DefaultPageSettings.Margins.Top = CInt(GetEnvironment("PR_CTR_TM", "**"))
        PD.DefaultPageSettings.Margins.Bottom = 100
        ' PaperSize is given in hundredths of an inch, so the width of 850 gives a page 8.5 inches
        ' wide. The height is the stored page length.
        PD.DefaultPageSettings.PaperSize = New PaperSize("FullPage", 850, CInt(GetEnvironment("PR_CTR_PL", "**")))
        PP.Document = PD
        ' With preview on, the dialog renders the document itself. Otherwise the document is sent
        ' straight to the printer.
        If Trim(G__SHOWPRINTPREVIEW) = "Y" Then
            PP.ShowDialog()
        Else
            PP.Document.Print()
        End If
    End Sub

    ''' <summary>
    ''' Sum returns DBNull when no detail rows match, and the result is then 0. For example, details
    ''' of 150 and 50 give 200.
    ''' </summary>
    Private Function NetAmountPayed(ByVal VNo As Long, ByVal VType As Byte) As Double
        Dim conn = New OleDb.OleDbConnection
        conn.ConnectionString = ConString
        conn.Open()
        Dim cmd2 As New OleDb.OleDbCommand("Select Sum(AmtRefunded) From P_RefundAgainstDetails Where V_No=" & VNo & " And V_Type=" & VType & " ", conn)
        Dim Res As Object = cmd2.ExecuteScalar
        Dim Tmp As Double = 0
        If Not IsDBNull(Res) AndAlso Res IsNot Nothing Then Tmp = Res
        NetAmountPayed = Tmp
        conn.Close()
    End Function

    ''' <summary>
    ''' Making the form taller reveals the setup fields, which are loaded with the current stored
    ''' values. The Setup button stays disabled until Save is clicked.
    ''' </summary>
    Private Sub cmdSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        Me.Height = 456
        cmdSetup.Enabled = False
        txtTopMargin.Text = GetEnvironment("PR_CTR_TM", "**")
        txtLeftMargin.Text = GetEnvironment("PR_CTR_LM", "**")
        txtPageLength.Text = GetEnvironment("PR_CTR_PL", "**")
    End Sub

    ''' <summary>
    ''' The top margin is capped at 150 and the page length is raised to at least 550. For example,
    ''' 200 becomes 150 and 400 becomes 550. Empty fields keep their stored values.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Trim(txtTopMargin.Text) <> "" AndAlso CDbl(txtTopMargin.Text) > 150 Then txtTopMargin.Text = 150
        If Trim(txtPageLength.Text) <> "" AndAlso CDbl(txtPageLength.Text) < 550 Then txtPageLength.Text = 550
        If Trim(txtTopMargin.Text) <> "" Then SetEnvironment("PR_CTR_TM", Trim(txtTopMargin.Text), "**", "")
        If Trim(txtLeftMargin.Text) <> "" Then SetEnvironment("PR_CTR_LM", Trim(txtLeftMargin.Text), "**", "")
        If Trim(txtPageLength.Text) <> "" Then SetEnvironment("PR_CTR_PL", Trim(txtPageLength.Text), "**", "")
        ' Shrinking the form back to 267 hides the setup fields again.
        Me.Height = 267 : cmdSetup.Enabled = True
    End Sub

    ''' <summary>
    ''' Each margin and length box passes its keys through GetDigit in Mode.Unsignedint. A key
    ''' returned as zero is discarded.
    ''' </summary>
    Private Sub txtLeftMargin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLeftMargin.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        GetDigit(txtLeftMargin.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtPageLength_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPageLength.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        GetDigit(txtPageLength.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtTopMargin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTopMargin.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        GetDigit(txtTopMargin.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

End Class
