' Prints a "Collection Summary By Fee Vouchers" report for a chosen date range, user and set of
' receipt voucher types. The Load handler fills the user and voucher-type lists, and the Show
' button checks the dates and resets the item cursor. PrintReport then sets up the page and either
' previews or prints the document. PD_PrintPage is called once per page and keeps its place in
' form-level fields (the cursor i, the Y position, the section and header flags, and a connection
' held open across pages). For each selected voucher type it finds the lowest and highest voucher
' number in range and gets the net amount received over that span.
#Region "System Defined NameSpace"
Imports ADODB
Imports System.Data.OleDb
#End Region
Public Class frmCashCollectionSummary
    ''' <summary>
    ''' Constructed with the value 200 when the form is created; nothing else in this form reads it.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(200)
    Dim dtFromDate, dtToDate As Date
    ''' <summary>
    ''' cnt is the number of selected voucher types and i is the index of the next one to print. i
    ''' survives between PrintPage calls, so a new page resumes where the last one stopped.
    ''' </summary>
    Dim cnt As Byte
    Dim i As Byte
    Dim Vtype As Byte
    Dim VnoFrom, VnoTo, Page As Long
    Dim MyFont, MyTempFont As Font
    Dim IsReportHeader, IsPageHeader, IsReportFooter, IsPageFooter As Boolean
    Dim LinePerPage, YCo_ordinate, LeftMarg, RightMarg, HeightOfNextLine As Single
    Dim RightAline As New StringFormat
    Dim CentreAline As New StringFormat

    ''' <summary>
    ''' Holds 1 while the voucher lines and their total are still being printed, and 2 once the
    ''' total has been drawn.
    ''' </summary>
    Dim RepSection As Byte
    Dim TotReceived As Double
    Dim TotPayment As Double
    Dim tmpAmt As Double

    ''' <summary>
    ''' Opened when the first page starts and closed only after the footer is drawn, so it stays
    ''' open across all pages of one print run.
    ''' </summary>
    Dim MyConnG As Object = New OleDb.OleDbConnection
    Dim cmd1 As OleDbCommand
    Dim dtRd1 As OleDbDataReader

    Private Sub frmCashCollectionSummary_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim cmd As OleDbCommand, dtRd As OleDbDataReader
        Dim con As Object = New OleDb.OleDbConnection
        con.ConnectionString = ConString
        con.Open()

        dtFromDate = G__CUR_DATE
        dtToDate = G__CUR_DATE

        cmd = New OleDbCommand("Select U_ID From P_User Where Active='Y'", con)
        dtRd = cmd.ExecuteReader
        ' "All" goes in first, and the print queries drop the UserCode filter when the combo text
        ' equals "All".
        cmbUser.Items.Add("All")
        Do While dtRd.Read
            cmbUser.Items.Add(Trim(dtRd.GetString(0)))
        Loop
        dtRd.Close()
        cmd = Nothing : dtRd = Nothing


        ' Only receipt-category voucher types with codes 101 and 102 are listed.
        cmd = New OleDbCommand("Select VoucherTypeName From tblVoucherType Where VoucherTypeCode>100 And VoucherTypeCode<=102 And VoucherCategory='REC'", con)
        dtRd = cmd.ExecuteReader
        lstVoucher.Items.Clear()
        Do While dtRd.Read
            lstVoucher.Items.Add(Trim(dtRd.GetString(0)))
        Loop
        dtRd.Close()
        cmd = Nothing : dtRd = Nothing


        cmbUser.Text = Trim(G__CURRENT_UID)
        lblUserName.Text = G__CURRENT_UNAME
        dtFrom.Value = dtFromDate
        dtTo.Value = dtToDate
        dtFrom.Focus()
        con.Close()
    End Sub

    Private Sub frmCashCollectionSummary_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Select Case KeyAscii
            Case vbKeyEscape
                Call ExitPoint()
            ' Enter is turned into Tab so the user can move through the fields with the keyboard.
            Case vbKeyReturn
                System.Windows.Forms.SendKeys.Send("{TAB}")
        End Select
        e.KeyChar = Chr(KeyAscii)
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
    Private Sub cmbUser_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUser.SelectedValueChanged
        Dim cmd As OleDbCommand
        Dim con As Object = New OleDb.OleDbConnection

        con.ConnectionString = ConString
        con.Open()

        ' The user ID is passed as a parameter rather than concatenated into the SQL text.
        cmd = New OleDbCommand("Select U_Name From P_User Where U_ID=?", con)
        cmd.Parameters.Add(New OleDbParameter("@U_ID", Trim(cmbUser.Text)))
        ' If no user row matches, ExecuteScalar returns Nothing and Trim turns it into an empty
        ' string, so the label is cleared.
        lblUserName.Text = Trim(cmd.ExecuteScalar)
        cmd = Nothing

        con.Close()
    End Sub
    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ' Same-day ranges are allowed; only a To date earlier than the From date is rejected.
        If dtTo.Value < dtFrom.Value Then
            MsgBox("Invalid Date Range.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Exit Sub
        End If
        ' If nothing is selected, cnt is 0, the voucher loop never runs, and the report prints
        ' only its headings, a zero total and the footer.
        cnt = lstVoucher.SelectedItems.Count
        ' The cursor must be reset here, because PrintPage only advances it page by page.
        i = 0
        Call PrintReport()
    End Sub
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        ' This block runs only on the first page of each print run. It opens the shared connection
        ' and resets the page count, section and totals, so a second rendering, such as printing
        ' from the preview, starts clean.
        If IsReportHeader = True Then
            With MyConnG
                .ConnectionString = ConString
                .Open()
            End With

            MyFont = Nothing
            MyFont = New System.Drawing.Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            ' HeightOfNextLine is fixed here and used later to test whether another line still
            ' fits on the page.
            HeightOfNextLine = MyFont.GetHeight(e.Graphics)

            YCo_ordinate = e.MarginBounds.Top
            LeftMarg = e.MarginBounds.Left

            Page = 1
            RepSection = 1
            TotReceived = 0 : TotPayment = 0

            MyTempFont = Nothing
            MyTempFont = New System.Drawing.Font("Verdana", 20, FontStyle.Regular, GraphicsUnit.Pixel)
            ' Headings are centred in a box 700 wide that starts at x = 100, whatever the margins
            ' are.
            e.Graphics.DrawString("Collection Summary By Fee Vouchers", MyTempFont, System.Drawing.Brushes.Black, New RectangleF(100, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CentreAline)
            YCo_ordinate += MyTempFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("From Date : " & Format(dtFrom.Value, "dd-MMM-yyyy") & " To : " & Format(dtTo.Value, "dd-MMM-yyyy"), MyFont, System.Drawing.Brushes.Black, New RectangleF(100, YCo_ordinate, 700, MyFont.GetHeight(e.Graphics)), CentreAline)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("By User : " & lblUserName.Text & " (" & Trim(cmbUser.Text) & ")", MyFont, System.Drawing.Brushes.Black, New RectangleF(100, YCo_ordinate, 700, MyFont.GetHeight(e.Graphics)), CentreAline)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            IsReportHeader = False
        End If

        ' Column headings appear on the first page and on every continuation page while the
        ' voucher list is still printing, because the page-break branch sets IsPageHeader again.
        If RepSection = 1 Then
            If IsPageHeader = True Then
                e.Graphics.DrawString("=============================================================", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Voucher Type                                                                                           Amount(Rs.)", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("=============================================================", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                IsPageHeader = False
            End If
        End If

        Do While i < cnt
            ' The selected item text is converted to the numeric V_Type used in the queries below.
            Vtype = GetVoucherTypeCodeToName(lstVoucher.SelectedItems.Item(i))
            If Trim(cmbUser.Text) = "All" Then
                cmd1 = New OleDbCommand("Select Min(V_No)From P_FeeVoucher Where V_Type=" & Vtype & " And V_Date >=" & MakeDateConstForDisp(dtFrom.Value, G__DATABASE_ENV) & " And V_Date <=" & MakeDateConstForDisp(dtTo.Value, G__DATABASE_ENV) & " ", MyConnG)
            Else
                cmd1 = New OleDbCommand("Select Min(V_No)From P_FeeVoucher Where V_Type=" & Vtype & " And V_Date >=" & MakeDateConstForDisp(dtFrom.Value, G__DATABASE_ENV) & " And V_Date <=" & MakeDateConstForDisp(dtTo.Value, G__DATABASE_ENV) & " And UserCode=?", MyConnG)
                cmd1.Parameters.Add(New OleDbParameter("@UserCode", Trim(cmbUser.Text)))
            End If

            ' When no voucher matches, Min returns a database null. Converting that to Long
            ' throws, so the catch sets VnoFrom to 0.
            Try
                VnoFrom = cmd1.ExecuteScalar
            Catch ex As Exception
                VnoFrom = 0
            End Try
            cmd1 = Nothing

            If Trim(cmbUser.Text) = "All" Then
                cmd1 = New OleDbCommand("Select Max(V_No)From P_FeeVoucher Where V_Type=" & Vtype & " And V_Date >=" & MakeDateConstForDisp(dtFrom.Value, G__DATABASE_ENV) & " And V_Date <=" & MakeDateConstForDisp(dtTo.Value, G__DATABASE_ENV) & " ", MyConnG)
            Else
                cmd1 = New OleDbCommand("Select Max(V_No)From P_FeeVoucher Where V_Type=" & Vtype & " And V_Date >=" & MakeDateConstForDisp(dtFrom.Value, G__DATABASE_ENV) & " And V_Date <=" & MakeDateConstForDisp(dtTo.Value, G__DATABASE_ENV) & " And UserCode=?", MyConnG)
                cmd1.Parameters.Add(New OleDbParameter("@UserCode", Trim(cmbUser.Text)))
            End If

            ' An empty match is handled the same way as for Min: VnoTo becomes 0.
            Try
                VnoTo = cmd1.ExecuteScalar
            Catch ex As Exception
                VnoTo = 0
            End Try
            cmd1 = Nothing

            e.Graphics.DrawString(lstVoucher.SelectedItems.Item(i), MyFont, System.Drawing.Brushes.Black, LeftMarg + 2, YCo_ordinate)

            ' The lowest and highest voucher numbers found in range mark the span passed on with
            ' the type and the user text. The result is added to the running total before it is
            ' drawn.
            tmpAmt = NetAmountReceivedOnFeeVoucher(VnoFrom, VnoTo, Vtype, cmbUser.Text)
            TotReceived = TotReceived + tmpAmt
            e.Graphics.DrawString(FormatNum(tmpAmt, 2), MyFont, System.Drawing.Brushes.Black, New RectangleF(LeftMarg + 600, YCo_ordinate, 150, MyFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            ' PaperSize values are in hundredths of an inch, so 550-high paper with a bottom
            ' margin of 50 gives a Bottom of 500. For example, if Y is 490 and a line is 18 high,
            ' 508 is past 500 and a new page starts.
            If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                IsPageHeader = True
                e.HasMorePages = True
                YCo_ordinate = e.MarginBounds.Top
                Page = Page + 1
                ' The current item has already been drawn, so the cursor moves past it before
                ' leaving. The next PrintPage call then resumes with the following type.
                i = i + 1
                Exit Sub
            End If
            i = i + 1
        Loop

        ' If the page break came right after the last type, the loop is skipped on the new page
        ' and only the total and footer are printed there.
        If RepSection = 1 Then
            e.Graphics.DrawString("=============================================================", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            MyTempFont = Nothing
            MyTempFont = New System.Drawing.Font("Verdana", 15, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Total Received Amount :", MyTempFont, System.Drawing.Brushes.Black, LeftMarg + 400, YCo_ordinate)

            e.Graphics.DrawString(FormatNum(TotReceived, 2), MyTempFont, System.Drawing.Brushes.Black, New RectangleF(LeftMarg + 600, YCo_ordinate, 150, MyFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate += MyTempFont.GetHeight(e.Graphics)

            RepSection = 2
            IsPageHeader = True
        End If

        e.Graphics.DrawString("=============================================================", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate += MyFont.GetHeight(e.Graphics)

        e.Graphics.DrawString(Trim(G__COMPANYNAME), MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate += MyFont.GetHeight(e.Graphics)

        e.Graphics.DrawString(Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate += MyFont.GetHeight(e.Graphics)

        ' These flags are reset along with i so that the next rendering of the same document
        ' starts again at the report header.
        IsReportHeader = True
        IsPageHeader = True

        cmd1 = Nothing
        dtRd1 = Nothing
        i = 0
        MyConnG.Close()
    End Sub
    Private Sub PrintReport()
        IsReportHeader = True
        IsPageHeader = True
        IsReportFooter = False
        IsPageFooter = False
        ' RightAline is given Far alignment, so amounts are right-aligned inside their 150-wide
        ' box, whose right edge sits at LeftMarg + 750.
        RightAline.Alignment = StringAlignment.Far
        CentreAline.Alignment = StringAlignment.Center
        PD.DefaultPageSettings.Margins.Left = 50
        PD.DefaultPageSettings.Margins.Top = 50
        PD.DefaultPageSettings.Margins.Bottom = 50
        ' The custom size is 8.5 by 5.5 inches, since PaperSize uses hundredths of an inch.
        PD.DefaultPageSettings.PaperSize = New Printing.PaperSize("HalfPage", 850, 550)
        PP.Document = Me.PD

        ' When the flag is anything but "Y", the report goes straight to the printer without a
        ' preview.
        If Trim(G__SHOWPRINTPREVIEW) = "Y" Then
            PP.ShowDialog()
        Else
            PP.Document.Print()
        End If
    End Sub

    Private Sub cmdAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAll.Click
        Dim a, b As Byte
        a = lstVoucher.Items.Count
        ' b starts at 0 by default, so every item in the voucher list ends up selected.
        Do While b < a
            lstVoucher.SetSelected(b, True)
            b = b + 1
        Loop
    End Sub
End Class
