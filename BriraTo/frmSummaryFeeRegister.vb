' Builds a fee summary register for one receipt voucher type and then prints it, previews it or
' sends it to Excel. Each part of every active course gets a row, and each fee head gets a column,
' with a subtotal column after each fee head group and a grand total column at the end. SetGrid
' fills the hidden Grid: six header rows describe each column (fee head code or "__TOT__", visible
' flag, width, group, type, caption), then come the data rows and a final total row. The print and
' Excel paths both read those header rows to decide what to output and how. For printing, the
' buttons validate the dates, call SetGrid and then PrintReport before the dialog raises
' PD_PrintPage, which keeps its place across pages in form fields.
Option Explicit On
Imports ADODB
Imports System.DateTime
Imports System.Data.OleDb
Imports System.Math
Imports CommonLibrary
Imports IntactPrinting
Public Class frmSummaryFeeRegister

    Private SrNo As Integer
    ''' <summary>
    ''' Print permission is read from Perm.Print; only "Y" lets printing or the Excel export go
    ''' ahead.
    ''' </summary>
    Private Perm As New PermissionOnCCC(200)
    Private FinYearCode As Integer
    Private dtFromDate As Date
    Private dtToDate As Date
    ''' <summary>
    ''' Voucher type code of the selected voucher; it is re-read from cmbVoucher before each
    ''' SetGrid, which puts it into both of its SQL queries.
    ''' </summary>
    Private byteV_Type As Byte
    Private prnObj As New CommonLibrary.PrintReport
    Private Page As Long
    '=======================================================================================================
    Dim MyFont, MyTempFont As Font
    ''' <summary>
    ''' Section flags for PD_PrintPage. IsReportHeader makes the first page set fonts, margins and
    ''' the table's right edge, and IsPageHeader makes each page draw its titles and column
    ''' captions. PrintReport and the end of PD_PrintPage set both to True.
    ''' </summary>
    Dim IsReportHeader, IsPageHeader, IsReportFooter, IsPageFooter As Boolean
    ''' <summary>
    ''' Layout state in printer units, kept between PrintPage calls. YCo_ordinate is the current
    ''' vertical position and HeightOfNextLine the height of one normal line, used in the page-break
    ''' test.
    ''' </summary>
    Dim LinePerPage, YCo_ordinate, LeftMarg, RightMarg, HeightOfNextLine As Single
    Dim LeftAline, CenterAline, RightAline As New StringFormat
    ''' <summary>
    ''' PD_PrintPage draws only while this is 1. It becomes 2 after the last row and is set back to
    ''' 1 at the end of the same handler.
    ''' </summary>
    Dim RepSection As Byte
    '=======================================================================================================
    Dim strCond As String
    '=======================================================================================================
    Dim strFixCond As String
    Dim AligmentPara As Byte
    ''' <summary>
    ''' Divisor applied to every Grid width (header row 2) to get its print width, read from the
    ''' print setup as Width_Ratio_Col. For example, a width of 2500 with a ratio of 10 prints 250
    ''' wide.
    ''' </summary>
    Dim PrnPixelRatioX As Byte
    Dim NormalFontSize As Integer
    Dim NormalFontFace As String
    ''' <summary>
    ''' Key under which print settings are stored and read; both setup dialogs, the printer setup
    ''' object and GetPrintSetupEnvironment use it.
    ''' </summary>
    Dim strPrintSetupSource As String
    
    ''' <summary>
    ''' VLine_Y1 and VLine_Y2 are the top and bottom of the current band of vertical rules. VLine_X
    ''' walks across the column boundaries, and VLine_XL is the table's right edge, computed once
    ''' per report.
    ''' </summary>
    Dim VLine_Y1, VLine_Y2, VLine_X, VLine_XL As Single

    ''' <summary>
    ''' Row and column cursors shared by PD_PrintPage and the Excel export. iRR survives between
    ''' PrintPage calls, so each new page continues at the row after the one that filled the
    ''' previous page.
    ''' </summary>
    Private iRR, iCC As Integer
    Private cmd1 As OleDbCommand
    Private dtRd1 As OleDbDataReader

    ''' <summary>
    ''' Fills the voucher and user lists from the database and presets both dates to the current
    ''' working date. Only receipt voucher types with codes 101 and 102 are listed.
    ''' </summary>
    Private Sub frmSummaryFeeRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cmd As OleDbCommand
        Dim dtRd As OleDbDataReader

        Dim Cn As New OleDbConnection
        Cn.ConnectionString = ConString
        Cn.Open()

        MdiParent = MDIParent1

        dtFromDate = G__CUR_DATE
        dtToDate = G__CUR_DATE

        strPrintSetupSource = "Detail Fee Resister"

        cmd = New OleDbCommand("Select VoucherTypeName From tblVoucherType Where VoucherTypeCode>100 And VoucherTypeCode<=102 And VoucherCategory='REC'", Cn)
        dtRd = cmd.ExecuteReader
        cmbVoucher.Items.Clear()
        Do While dtRd.Read
            cmbVoucher.Items.Add(Trim(dtRd.GetString(0)))
        Loop
        cmd = Nothing
        dtRd = Nothing

        ' The first voucher found becomes the selection; with none found, byteV_Type keeps its
        ' default 0.
        If cmbVoucher.Items.Count > 0 Then
            cmbVoucher.Text = cmbVoucher.Items(0)
            byteV_Type = GetVoucherTypeCodeToName(cmbVoucher.Text)
        End If

        cmd = New OleDbCommand("Select U_ID From P_User Where Active='Y'", Cn)
        dtRd = cmd.ExecuteReader
        ' "All" goes in first; SetGrid checks for this exact text to skip the user filter.
        cmbUser.Items.Add("All")
        Do While dtRd.Read
            cmbUser.Items.Add(Trim(dtRd.GetString(0)))
        Loop
        cmd = Nothing
        dtRd = Nothing

        cmbEnrollmentType.Text = "All"

        ' Preselects the logged-in user, so the report starts filtered to that user's receipts;
        ' the label is set directly as well.
        cmbUser.Text = Trim(G__CURRENT_UID)
        lblUserName.Text = G__CURRENT_UNAME
        dtFrom.Value = dtFromDate
        dtTo.Value = dtToDate
        dtFrom.Focus()
        ' Grid only holds data for printing and export, so it stays hidden.
        Grid.Visible = False

        Cn.Close()
    End Sub

    ''' <summary>
    ''' Escape closes the form, and Enter is turned into Tab so the user can move between fields
    ''' with Enter.
    ''' </summary>
    Private Sub frmSummaryFeeRegister_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = Keys.Escape Then
            ExitPoint()
        ElseIf KeyAscii = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Shows the name of the chosen user. For "All" or an unknown ID the query finds no row,
    ''' ExecuteScalar returns Nothing and CStr turns that into an empty string, so the label is
    ''' cleared.
    ''' </summary>
    Private Sub cmbUser_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUser.SelectedValueChanged
        Dim cmd As OleDbCommand
        Dim Cn As New OleDbConnection
        Cn.ConnectionString = ConString
        Cn.Open()
        cmd = New OleDbCommand("Select U_Name From P_User Where U_ID=?", Cn)
        cmd.Parameters.Add(New OleDbParameter("@U_ID", Trim(cmbUser.Text)))
        lblUserName.Text = Trim(CStr(cmd.ExecuteScalar))
        cmd = Nothing
        Cn.Close()
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub

    ''' <summary>
    ''' Draws one page each time it is raised. The first call sets up fonts and the table's right
    ''' edge. Each page draws its title block and column captions, then prints rows from iRR until
    ''' the next line would pass the bottom margin. At that point HasMorePages is set and the
    ''' handler returns with iRR on the next row. After the last row the flags are reset, so the
    ''' next print or preview starts again from the report header.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        If RepSection = 1 Then
            ' Returning here leaves HasMorePages False, so the job ends after this blank page.
            If Perm.Print <> "Y" Then
                MsgBox("You are not authorised to print this report.", MsgBoxStyle.Information)
                Return
            End If
            ' Users whose type is not "A" may not report from a date on or before the admin lock
            ' date.
            If dtFrom.Value <= G__ADMIN_LOCK_DATE And Trim(G__CURRENT_UTYPE) <> "A" Then
                MsgBox("You Can't See The Report Before The Admin Lock Date. Meet administrator to unlock it.", MsgBoxStyle.Critical)
                dtFrom.Focus()
                Return
            End If
            If IsReportHeader = True Then
                MyFont = Nothing
                MyFont = New Font("Verdana", NormalFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
                HeightOfNextLine = MyFont.GetHeight(e.Graphics)
                YCo_ordinate = e.MarginBounds.Top
                LeftMarg = e.MarginBounds.Left

                Page = 1

                ' iRR starts at the first data row. Only columns with a width above zero in header
                ' row 2 are counted; in SetGrid those are Course, Part and all amount columns.
                iRR = Grid.FixedRows
                iCC = Grid.FixedCols - 1

                VLine_XL = LeftMarg
                ' Right edge = left margin plus, for each visible column, its print width plus a
                ' 5-unit gap, plus 3 at the end. Course 2500 and Part 1800 with ratio 10 add 255 +
                ' 185 = 440 before the amount columns.
                While iCC < Grid.Cols
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        VLine_XL = VLine_XL + Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                    End If
                    iCC = iCC + 1
                End While
                VLine_XL = VLine_XL + 3

                IsReportHeader = False
            End If

            If IsPageHeader = True Then
                '===============================================================================================================
                MyTempFont = Nothing
                MyTempFont = New Font("Verdana", NormalFontSize + 4, FontStyle.Bold, GraphicsUnit.Pixel)

                ' Same title text as cell A1 of the Excel export, built from the current filter
                ' choices.
                e.Graphics.DrawString("**FEE SUMMARY REGISTER**     From : " & Format(dtFrom.Value, "dd-MMM yyyy") & " To " & Format(dtTo.Value, "dd-MMM yyyy") & "     By Voucher : " & Trim(cmbVoucher.Text) & "     Enrollment Type : " & Trim(cmbEnrollmentType.Text) & "     User : " & Trim(cmbUser.Text), MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                MyTempFont = Nothing
                MyTempFont = New Font("Verdana", NormalFontSize + 4, FontStyle.Bold, GraphicsUnit.Pixel)

                e.Graphics.DrawString(Trim(G__COMPANYNAME) & ", " & Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                '===============================================================================================================

                MyTempFont = Nothing
                MyTempFont = New Font("Verdana", 10, FontStyle.Bold, GraphicsUnit.Pixel)

                ' Marks the top of the caption band so the vertical rules can run down to where
                ' the captions end.
                VLine_Y1 = YCo_ordinate
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)

                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)

                iCC = Grid.FixedCols - 1
                While iCC < Grid.Cols
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        If Mid(Grid.TextMatrix(4, iCC), 1, 1) = "S" Then
                            AligmentPara = prnObj.LeftAline
                        Else
                            AligmentPara = prnObj.LeftAline
                        End If
                        If iCC < 8 Then
                            ' Course and Part (columns below 8) use PrintField. Amount columns use
                            ' PrintFieldR with 270 and with X, Y and width adjustments read from
                            ' the print setup under this report's key.
                            prnObj.PrintField(e, Trim(Grid.TextMatrix(Grid.FixedRows - 1, iCC)), Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, AligmentPara, MyTempFont, Brushes.Black)
                        Else
                            prnObj.PrintFieldR(e, Trim(Grid.TextMatrix(Grid.FixedRows - 1, iCC)), Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, AligmentPara, MyTempFont, Brushes.Black, 270, CInt(-1 * Val(GetPrintSetupEnvironment("X_Adjustment", Trim(strPrintSetupSource)))), CInt(Val(GetPrintSetupEnvironment("Y_Adjustment", Trim(strPrintSetupSource)))), CInt(Val(GetPrintSetupEnvironment("Width_Adjustment", Trim(strPrintSetupSource)))))
                        End If
                    End If
                    iCC = iCC + 1
                End While

                ' Moves the cursor down by the print width of a standard 1000-wide fee head
                ' column, which sets the height of the caption band.
                prnObj.NewLine(1000 / PrnPixelRatioX)

                iCC = Grid.FixedCols - 1
                VLine_X = LeftMarg
                VLine_Y2 = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)

                ' Stops before the last column because the closing rule is drawn at VLine_XL. Each
                ' inner rule sits 3 right of the running boundary, matching the +3 added to
                ' VLine_XL.
                While iCC < Grid.Cols - 1
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        VLine_X = VLine_X + Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                        e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)
                    End If
                    iCC = iCC + 1
                End While
                e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)

                VLine_Y1 = VLine_Y2

                YCo_ordinate = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                IsPageHeader = False
            End If

            ' Runs at most once because of Exit While: it prints column 3 of the current row as a
            ' band line and boxes it in. Its width comes from column 1's value in header row 2.
            While iRR < Grid.Rows

                prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)

                prnObj.PrintField(e, Grid.TextMatrix(iRR, 3), Val(Trim(Grid.TextMatrix(2, 1)) / PrnPixelRatioX), 5, prnObj.LeftAline, MyTempFont, Brushes.Black)

                prnObj.NewLine(20)

                ' Rules and separators are drawn 10 above the cursor, half of the 20 added by
                ' NewLine.
                VLine_Y1 = prnObj.CurLine - 10
                e.Graphics.DrawLine(Pens.Black, LeftMarg, VLine_Y1, LeftMarg, VLine_Y2)

                YCo_ordinate = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate - 10, VLine_XL, YCo_ordinate - 10)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)

                Exit While

            End While

            ' Prints rows from iRR onward; each pass prints one Grid row, draws its rules and then
            ' checks whether the page is full.
            While iRR < Grid.Rows
                iCC = Grid.FixedCols - 1
                While iCC < Grid.Cols
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        ' Text columns (row 4 starting with "S") are left aligned and amounts
                        ' right aligned. The total row (TOTTYPE in column 1) is bold in every
                        ' column; other rows are bold only in subtotal and grand total columns.
                        If Mid(Grid.TextMatrix(4, iCC), 1, 1) = "S" Then
                            AligmentPara = prnObj.LeftAline
                        Else
                            AligmentPara = prnObj.RightAline
                        End If
                        If Trim(Grid.TextMatrix(iRR, 1)) = "TOTTYPE" Then
                            MyFont = Nothing
                            MyFont = New Font(NormalFontFace, NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)
                        Else
                            MyFont = Nothing
                            MyFont = New Font(NormalFontFace, NormalFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
                            If Grid.TextMatrix(0, iCC) = "__TOT__" Then
                                MyFont = Nothing
                                MyFont = New Font(NormalFontFace, NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)
                            End If
                        End If
                        prnObj.PrintField(e, Trim(Grid.TextMatrix(iRR, iCC)), Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, AligmentPara, MyFont, Brushes.Black)
                    End If
                    iCC = iCC + 1
                End While

                prnObj.NewLine(20)

                iCC = Grid.FixedCols - 1
                VLine_X = LeftMarg
                ' This row's rules run from the previous row's bottom (VLine_Y1) to this row's
                ' bottom. VLine_Y1 then moves down, so the next row continues the rules without
                ' gaps.
                VLine_Y2 = prnObj.CurLine - 10
                e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)

                While iCC < Grid.Cols - 1
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        VLine_X = VLine_X + Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                        e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)
                    End If
                    iCC = iCC + 1
                End While
                e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)

                VLine_Y1 = VLine_Y2

                YCo_ordinate = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate - 10, VLine_XL, YCo_ordinate - 10)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                ' Resets to the cursor position, dropping the font height added just above, so the
                ' break test and the next row use the cursor.
                YCo_ordinate = prnObj.CurLine
                ' If one more normal line would cross the bottom margin, this row is the last on
                ' the page. The page header is requested again, iRR moves to the next row and the
                ' handler returns. Example: bottom 1000, cursor 985 and line height 20 give 1005 >
                ' 1000, so a new page starts.
                If (YCo_ordinate + HeightOfNextLine) > e.MarginBounds.Bottom Then
                    IsPageHeader = True
                    e.HasMorePages = True
                    YCo_ordinate = e.MarginBounds.Top
                    iRR = iRR + 1
                    Page = Page + 1
                    Return
                Else
                    ' After a TOTTYPE row that is not the last row and not labelled "Course Total
                    ' :->" in column 5, the next row's column 3 is printed as a band line before
                    ' that row.
                    If Trim(Grid.TextMatrix(iRR, 1)) = "TOTTYPE" And iRR + 1 < Grid.Rows Then
                        If Trim(Grid.TextMatrix(iRR, 5)) <> "Course Total :->" Then

                            prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)

                            prnObj.PrintField(e, Grid.TextMatrix(iRR + 1, 3), Val(Trim(Grid.TextMatrix(2, 1)) / PrnPixelRatioX), 5, prnObj.LeftAline, MyTempFont, Brushes.Black)

                            prnObj.NewLine(20)

                            VLine_Y1 = prnObj.CurLine - 10
                            e.Graphics.DrawLine(Pens.Black, LeftMarg, VLine_Y1, LeftMarg, VLine_Y2)

                            YCo_ordinate = prnObj.CurLine
                            e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate - 10, VLine_XL, YCo_ordinate - 10)
                            YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                            e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)
                        End If
                    End If

                End If

                iRR = iRR + 1
            End While

            MyTempFont = Nothing
            MyTempFont = New Font("Verdana", NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)

            MyTempFont = Nothing

            YCo_ordinate = prnObj.CurLine

            IsReportHeader = True
            IsPageHeader = True
            RepSection = 2
        End If

        ' Reached once all rows are printed (or when RepSection is not 1). Resetting here lets a
        ' later job start over: the report header sets iRR back to the first data row.
        IsReportHeader = True
        IsPageHeader = True
        RepSection = 1
    End Sub

    ''' <summary>
    ''' Runs the same permission, lock-date and date-range checks as printing, then rebuilds the
    ''' grid. It copies every visible column into a new Excel workbook: title in row 1, company line
    ''' in row 2, captions in row 3 and data from row 4.
    ''' </summary>
    Private Sub cmdSenToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSenToExcel.Click
        Dim ClNo As Integer
        Dim RwNo As Long
        If Perm.Print <> "Y" Then
            MsgBox("You are not authorised to print this report.", MsgBoxStyle.Information)
            Return
        End If

        If dtFrom.Value <= G__ADMIN_LOCK_DATE And Trim(G__CURRENT_UTYPE) <> "A" Then
            MsgBox("You Can't See The Report Before The Admin Lock Date. Meet administrator to unlock it.", MsgBoxStyle.Critical)
            dtFrom.Focus()
            Return
        End If

        If dtTo.Value < dtFrom.Value Then
            MsgBox("Invalid Date Range.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Return
        End If
        ' Both dates must fall in the same financial year as returned by GetFinYearByDate.
        If GetFinYearByDate(dtFrom.Value) <> GetFinYearByDate(dtTo.Value) Then
            MsgBox("Date Range Shoud Be Within Same Finantial Year.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Return
        End If

        byteV_Type = GetVoucherTypeCodeToName(cmbVoucher.Text)

        Call ShowWaitWindow()

        SetGrid()

        Call HideWaitWindow()

        ' SetGrid leaves only the six header rows when no course part row was added; otherwise
        ' there is at least one data row plus the total row.
        If Grid.Rows <= 6 Then
            MsgBox("No any fee is received within selected date range.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Return
        End If

        Dim ExcelApp As New Excel.Application
        ExcelApp.Caption = "Fee Summary Register"
        ExcelApp.Workbooks.Add()

        ExcelApp.Cells.Range("A1").Value = "**FEE SUMMARY REGISTER**     From : " & Format(dtFrom.Value, "dd-MMM yyyy") & " To " & Format(dtTo.Value, "dd-MMM yyyy") & "     By Voucher : " & Trim(cmbVoucher.Text) & "     Enrollment Type : " & Trim(cmbEnrollmentType.Text) & "     User : " & Trim(cmbUser.Text)
        ExcelApp.Cells.Range("A2").Value = Trim(G__COMPANYNAME) & ", " & Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2)
        iCC = Grid.FixedCols - 1
        ' ClNo counts columns from 65, the character code of "A", and ExcelCol turns it into the
        ' column part of a cell address; RwNo is the sheet row.
        ClNo = 65
        RwNo = 3
        While iCC < Grid.Cols
            If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                ExcelApp.Cells.Range(ExcelCol(ClNo).Trim & RwNo.ToString.Trim).Value = Trim(Grid.TextMatrix(Grid.FixedRows - 1, iCC))
                ClNo = ClNo + 1
            End If
            iCC = iCC + 1
        End While

        ' ClNo - 1 is the last column written, so the title rows are merged across the table's
        ' width. For Course, Part and four amount columns that is A to F.
        ExcelApp.Cells.Range("A1:" & ExcelCol(ClNo - 1).Trim & "3").Font.Bold = True
        ExcelApp.Cells.Range("A1:" & ExcelCol(ClNo - 1).Trim & "1").Merge()
        ExcelApp.Cells.Range("A2:" & ExcelCol(ClNo - 1).Trim & "2").Merge()
        ExcelApp.Cells.Range("A1:" & ExcelCol(ClNo - 1).Trim & "1").Font.Size = 16
        ExcelApp.Cells.Range("A2:" & ExcelCol(ClNo - 1).Trim & "2").Font.Size = 14
        ExcelApp.Cells.Range("A1:" & ExcelCol(ClNo - 1).Trim & "2").HorizontalAlignment = 3

        ' Amount captions start at column C because only Course and Part come before them in the
        ' sheet; the captions are turned vertical, and A and B get fixed widths.
        ExcelApp.Cells.Range("C3:" & ExcelCol(ClNo - 1).Trim & "3").Orientation = 90
        ExcelApp.Cells.Range("C3:" & ExcelCol(ClNo - 1).Trim & "3").HorizontalAlignment = 3
        ExcelApp.Cells.Range("A3").ColumnWidth = 15
        ExcelApp.Cells.Range("B3").ColumnWidth = 24

        RwNo = RwNo + 1
        ClNo = 65


        iRR = Grid.FixedRows
        
        While iRR < Grid.Rows
            iCC = Grid.FixedCols - 1
            ClNo = 65

            While iCC < Grid.Cols
                If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                    ExcelApp.Cells.Range(ExcelCol(ClNo).Trim & RwNo.ToString.Trim).Value = Trim(Grid.TextMatrix(iRR, iCC))

                    ' Same bold rules as printing: the whole total row is bold, and elsewhere only
                    ' subtotal and grand total columns.
                    If Trim(Grid.TextMatrix(iRR, 1)) = "TOTTYPE" Then
                        ExcelApp.Cells.Range(ExcelCol(ClNo).Trim & RwNo.ToString.Trim).Font.Bold = True
                    Else
                        ExcelApp.Cells.Range(ExcelCol(ClNo).Trim & RwNo.ToString.Trim).Font.Bold = False
                        If Grid.TextMatrix(0, iCC) = "__TOT__" Then
                            ExcelApp.Cells.Range(ExcelCol(ClNo).Trim & RwNo.ToString.Trim).Font.Bold = True
                        End If
                    End If
                    ClNo = ClNo + 1
                End If
                iCC = iCC + 1
            End While

            ' As in printing, the next row's column 3 is written here, in the cell just past this
            ' row's last column. One sheet row is then skipped before the next data row.
            If Trim(Grid.TextMatrix(iRR, 1)) = "TOTTYPE" And iRR + 1 < Grid.Rows Then
                If Trim(Grid.TextMatrix(iRR, 5)) <> "Course Total :->" Then
                    ExcelApp.Cells.Range(ExcelCol(ClNo).Trim & RwNo.ToString.Trim).Value = Grid.TextMatrix(iRR + 1, 3)
                    RwNo = RwNo + 1
                End If
            End If
            iRR = iRR + 1
            RwNo = RwNo + 1
        End While

        ' RwNo has already moved past the last written row, so borders cover A3 to the last column
        ' of row RwNo - 1.
        ExcelApp.Cells.Range("A3:" & ExcelCol(ClNo - 1).Trim & (RwNo - 1).ToString.Trim).Borders.LineStyle = Excel.XlLineStyle.xlContinuous

        ExcelApp.Visible = True
    End Sub

    ''' <summary>
    ''' Rebuilds Grid from scratch. Header rows 0 to 5 of each column hold: 0 fee head code or
    ''' "__TOT__", 1 visible flag "Y", 2 width (0 hides it), 3 group title, 4 type ("S" marks text),
    ''' 5 caption. Columns 0 to 7 are descriptive and only Course and Part have a width; fee head
    ''' columns start at 8.
    ''' </summary>
    Private Sub SetGrid()
        Dim cmd, cmd1 As OleDbCommand
        Dim R As Double
        Dim Part As Integer
        Dim X, Z As Double
        Dim dtRd As OleDbDataReader

        Dim FieldRR As Long
        Dim intRows, intSubRows As Long
        Dim CourseCode As String


        Dim strCond As String

        Dim Cn As New OleDbConnection
        Cn.ConnectionString = ConString
        Cn.Open()

        Grid.Clear()
        Grid.Cols = 8
        Grid.Rows = 6

        ' Fee heads for the selected voucher type in the current session, ordered by group and
        ' then sequence. A group's heads are therefore adjacent, and a change of GroupTitle marks
        ' a group boundary.
        cmd = New OleDbCommand("Select FH_Code,GroupTitle From P_FH_InVoucher Where V_Type=" & byteV_Type & " And SessionCode=" & G__CUR_SESSIONCODE & " Order By GroupSeqNo,Sequence_No", Cn)
        dtRd = cmd.ExecuteReader
        CourseCode = ""
        Do While dtRd.Read
            ' On a change of group, a subtotal column for the finished group goes in before the
            ' new head; the first head adds none because CourseCode, which holds the previous
            ' group title here, is still empty. Heads A and B in G1 and C in G2 give A, B, TOTAL :
            ' G1, C.
            If Trim(CourseCode) <> "" And CourseCode <> dtRd.GetString(1) Then
                Grid.Cols = Grid.Cols + 1
                Grid.TextMatrix(0, Grid.Cols - 1) = "__TOT__"
                Grid.TextMatrix(1, Grid.Cols - 1) = "Y"
                Grid.TextMatrix(2, Grid.Cols - 1) = CStr(1050)
                Grid.TextMatrix(3, Grid.Cols - 1) = dtRd.GetString(1)
                Grid.TextMatrix(4, Grid.Cols - 1) = ""
                Grid.TextMatrix(5, Grid.Cols - 1) = "TOTAL : " & CourseCode
            End If

            Grid.Cols = Grid.Cols + 1
            Grid.TextMatrix(0, Grid.Cols - 1) = dtRd.GetString(0)
            Grid.TextMatrix(1, Grid.Cols - 1) = "Y"
            Grid.TextMatrix(2, Grid.Cols - 1) = CStr(1000)
            Grid.TextMatrix(3, Grid.Cols - 1) = dtRd.GetString(1)
            Grid.TextMatrix(4, Grid.Cols - 1) = ""
            Grid.TextMatrix(5, Grid.Cols - 1) = GetFH_DescToFH_Code(dtRd.GetString(0))
            CourseCode = dtRd.GetString(1)
        Loop
        cmd = Nothing
        dtRd = Nothing

        ' Closes the last group with its subtotal, then adds the grand total column, which is
        ' always last and 1100 wide.
        Grid.Cols = Grid.Cols + 1
        Grid.TextMatrix(0, Grid.Cols - 1) = "__TOT__"
        Grid.TextMatrix(1, Grid.Cols - 1) = "Y"
        Grid.TextMatrix(2, Grid.Cols - 1) = CStr(1050)
        Grid.TextMatrix(3, Grid.Cols - 1) = ""
        Grid.TextMatrix(4, Grid.Cols - 1) = ""
        Grid.TextMatrix(5, Grid.Cols - 1) = "TOTAL : " & CourseCode

        Grid.Cols = Grid.Cols + 1
        Grid.TextMatrix(0, Grid.Cols - 1) = "__TOT__"
        Grid.TextMatrix(1, Grid.Cols - 1) = "Y"
        Grid.TextMatrix(2, Grid.Cols - 1) = CStr(1100)
        Grid.TextMatrix(3, Grid.Cols - 1) = CourseCode
        Grid.TextMatrix(4, Grid.Cols - 1) = ""
        Grid.TextMatrix(5, Grid.Cols - 1) = "TOTAL"

        ' Filters are added as ? placeholders. OleDb binds parameters by position, so cmd1 must
        ' add values in the same order: enrollment type, user, course, part, then fee head.
        strCond = ""
        If Trim(cmbEnrollmentType.Text) <> "All" Then
            strCond = strCond & " And Registration_No In ( Select Registration_No From P_Student Where EnrollmentType=?) "
        End If
        If Trim(cmbUser.Text) <> "All" Then
            strCond = strCond & " And UserCode=?"
        End If

        ' Every part of every active course gets a row, whether or not any fee was received for
        ' it.
        cmd = New OleDbCommand("Select CourseCode,Part_Seq_No  From P_Course_Part Where CourseCode In (Select CourseCode From P_Course Where Active='Y') Order By CourseCode,Part_Seq_No", Cn)
        dtRd = cmd.ExecuteReader
        Grid.TextMatrix(5, 0) = ""
        Grid.TextMatrix(2, 0) = 0
        Grid.TextMatrix(4, 0) = "S__"

        Grid.TextMatrix(5, 1) = ""
        Grid.TextMatrix(2, 1) = 0
        Grid.TextMatrix(4, 1) = "S__"

        Grid.TextMatrix(5, 2) = ""
        Grid.TextMatrix(2, 2) = 0
        Grid.TextMatrix(4, 2) = "S__"

        Grid.TextMatrix(5, 3) = ""
        Grid.TextMatrix(2, 3) = 0
        Grid.TextMatrix(4, 3) = "S__"

        Grid.TextMatrix(5, 4) = "CourseCode"
        Grid.TextMatrix(2, 4) = 0
        Grid.TextMatrix(4, 4) = "S__"

        Grid.TextMatrix(5, 5) = "Part_No"
        Grid.TextMatrix(2, 5) = 0
        Grid.TextMatrix(4, 5) = "S__"

        Grid.TextMatrix(5, 6) = "Course"
        Grid.TextMatrix(2, 6) = 2500
        Grid.TextMatrix(4, 6) = "S__"

        Grid.TextMatrix(5, 7) = "Part"
        Grid.TextMatrix(2, 7) = 1800
        Grid.TextMatrix(4, 7) = "S__"

        intSubRows = Grid.Rows
        intRows = Grid.Rows
        FieldRR = Grid.Rows
        intSubRows = Grid.Rows

        Do While dtRd.Read
            Grid.Rows = Grid.Rows + 1
            Grid.TextMatrix(Grid.Rows - 1, 4) = dtRd.GetString(0)
            Grid.TextMatrix(Grid.Rows - 1, 5) = CStr(dtRd.GetByte(1))
            Grid.TextMatrix(Grid.Rows - 1, 6) = dtRd.GetString(0)
            Grid.TextMatrix(Grid.Rows - 1, 7) = GetPart(dtRd.GetString(0), dtRd.GetByte(1))

            Part = 8
            Z = 0
            X = 0

            ' Walks the amount columns up to, but not including, the grand total column. Z sums
            ' the current group and is written out and reset at each subtotal column, while X adds
            ' up the subtotals. Example: A=100, B=50 and C=30 of type "C" give A 100, B 50,
            ' subtotal 150, C -30, subtotal -30 and grand total 120.
            While Part < Grid.Cols - 1
                If Grid.TextMatrix(0, Part) <> "__TOT__" Then
                    ' Sums Amt_Deposited for this course part and fee head over the selected
                    ' voucher type and date range, counting only rows with Flag 'O'. Dates go into
                    ' the SQL as literals built for the database environment.
                    cmd1 = New OleDbCommand("Select Sum(Amt_Deposited) From P_FeeVoucher,P_FeeVoucherDetails Where P_FeeVoucherDetails.V_Type=" & byteV_Type & " And P_FeeVoucher.V_No=P_FeeVoucherDetails.V_No And P_FeeVoucher.V_Type=P_FeeVoucherDetails.V_Type And V_Date >=" & MakeDateConstForDisp(dtFrom.Value, G__DATABASE_ENV) & " And V_Date <=" & MakeDateConstForDisp(dtTo.Value, G__DATABASE_ENV) & strCond & " And CourseCode=? And Part_Seq_No=? And FH_Code=? And Flag='O' ", Cn)
                    If Trim(cmbEnrollmentType.Text) <> "All" Then
                        cmd1.Parameters.Add(New OleDbParameter("@EnrollmentType", Trim(cmbEnrollmentType.Text)))
                    End If
                    If Trim(cmbUser.Text) <> "All" Then
                        cmd1.Parameters.Add(New OleDbParameter("@UserCode", Trim(cmbUser.Text)))
                    End If
                    cmd1.Parameters.Add(New OleDbParameter("@CourseCode", Trim(dtRd.GetString(0))))
                    cmd1.Parameters.Add(New OleDbParameter("@Part_Seq_No", dtRd.GetByte(1)))
                    cmd1.Parameters.Add(New OleDbParameter("@FH_Code", Trim(Grid.TextMatrix(0, Part))))

                    ' A sum over no rows returns DBNull, whose ToString is empty, so it counts as
                    ' 0. The query then runs a second time to read the value.
                    If cmd1.ExecuteScalar.ToString = "" Then
                        R = 0
                    Else
                        R = cmd1.ExecuteScalar
                    End If
                    ' Fee heads of type "C" count negatively in the row's subtotals and grand
                    ' total.
                    If Trim(GetFH_TypeToFH_Code(Grid.TextMatrix(0, Part))) = "C" Then R = -1 * R

                    cmd1 = Nothing

                    Grid.TextMatrix(Grid.Rows - 1, Part) = FormatNum(R, 2)
                    Z = Z + R
                Else
                    Grid.TextMatrix(Grid.Rows - 1, Part) = FormatNum(Z, 2)
                    X = X + Z
                    Z = 0
                End If
                Part = Part + 1
            End While
            ' Part now equals Cols - 1, the grand total column.
            Grid.TextMatrix(Grid.Rows - 1, Part) = FormatNum(X, 2)
        Loop

        ' Six rows means no course part row was added, so no total row is appended and the callers
        ' report that there is nothing to show.
        If (Grid.Rows <= 6) Then
            dtTo.Focus()
        Else
            Grid.Rows = Grid.Rows + 1
            ' TOTTYPE in column 1 marks the total row; printing and export use it to make that row
            ' bold.
            Grid.TextMatrix(Grid.Rows - 1, 6) = "Total:-"
            Grid.TextMatrix(Grid.Rows - 1, 1) = "TOTTYPE"
            CalculateColumnTotal()
        End If

        cmd = Nothing
        dtRd = Nothing

        Cn.Close()

    End Sub

    ''' <summary>
    ''' Fills the last row with column sums of rows 6 to the row before it, for every visible amount
    ''' column from 8 on, subtotals and grand total included, since all have an empty type in row 4.
    ''' Values are parsed back with DeformatNum from the strings SetGrid formatted. It expects the
    ''' last row to be the total row just added.
    ''' </summary>
    Private Sub CalculateColumnTotal()
        Dim Z As Double
        Dim Part As Integer
        Dim RR As Integer

        Z = 0
        Part = 8
        While Part < Grid.Cols
            If Trim(Grid.TextMatrix(1, Part)) = "Y" And Mid(Grid.TextMatrix(4, Part), 1, 1) <> "S" Then
                Z = 0
                RR = 6
                Do While RR < Grid.Rows - 1
                    Z = Z + DeformatNum(Grid.TextMatrix(RR, Part))
                    RR = RR + 1
                Loop
                Grid.TextMatrix(Grid.Rows - 1, Part) = FormatNum(Z, 2)
            End If
            Part = Part + 1
        End While
    End Sub

    ''' <summary>
    ''' Prepares a print job without printing: it checks permission, resets the section flags and
    ''' loads the column ratio, font size and font face from the print setup. It must run after
    ''' SetGrid and before the dialog raises PD_PrintPage.
    ''' </summary>
    Private Sub PrintReport()
        If Perm.Print <> "Y" Then
            MsgBox("You are not authorised to print Pay Bill Register.", MsgBoxStyle.Information)
            Return
        End If

        IsReportHeader = True
        IsPageHeader = True
        IsReportFooter = False
        IsPageFooter = False

        RepSection = 1

        ' CByte fails for setup values outside 0 to 255.
        PrnPixelRatioX = CByte(GetPrintSetupEnvironment("Width_Ratio_Col", strPrintSetupSource))
        NormalFontSize = CInt(GetPrintSetupEnvironment("Normal_Font_Size", strPrintSetupSource))
        NormalFontFace = CStr(GetPrintSetupEnvironment("Normal_Font_Face", strPrintSetupSource))

        ' An empty font face in the setup falls back to Verdana.
        If Trim(NormalFontFace) = "" Then
            NormalFontFace = "Verdana"
        End If

        ' CenterAline centres the two title lines across the page width.
        LeftAline.Alignment = StringAlignment.Near
        CenterAline.Alignment = StringAlignment.Center
        RightAline.Alignment = StringAlignment.Far
    End Sub

    ''' <summary>
    ''' Opens the report setup dialog on this report's settings key.
    ''' </summary>
    Private Sub cmdSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        Dim rptFrm As New frmReportSetupDialog

        rptFrm.strSource = strPrintSetupSource
        rptFrm.ShowDialog()
        rptFrm = Nothing
    End Sub

    ''' <summary>
    ''' Shows the page setup dialog for PD, with settings kept under this report's key.
    ''' </summary>
    Private Sub cmdPageSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPageSetting.Click
        Dim objPrinterSetup As New IntactPrinterSetup(strPrintSetupSource, PD)

        objPrinterSetup.ShowPageSetupDialog()
    End Sub

    ''' <summary>
    ''' Uses the same date checks as printing and then rebuilds the grid; the admin lock date is
    ''' checked later, inside PD_PrintPage.
    ''' </summary>
    Private Sub cmdPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintPreview.Click
        If dtTo.Value < dtFrom.Value Then
            MsgBox("Invalid Date Range.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Return
        End If
        If GetFinYearByDate(dtFrom.Value) <> GetFinYearByDate(dtTo.Value) Then
            MsgBox("Date Range Shoud Be Within Same Finantial Year.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Return
        End If

        byteV_Type = GetVoucherTypeCodeToName(cmbVoucher.Text)
        FinYearCode = GetFinYearByDate(dtFrom.Value)

        Call ShowWaitWindow()

        SetGrid()

        Call HideWaitWindow()

        If Grid.Rows <= 6 Then
            MsgBox("No any fee is received within selected date range.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Return
        End If

        PrintReport()

        Dim objPrinterSetup As New IntactPrinterSetup(strPrintSetupSource, PD)
        objPrinterSetup.ShowPrintPreviewDialog()
    End Sub

    ''' <summary>
    ''' Same flow as the preview but opens the print dialog, without showing the wait window around
    ''' SetGrid.
    ''' </summary>
    Private Sub cmdPrintReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintReport.Click
        If dtTo.Value < dtFrom.Value Then
            MsgBox("Invalid Date Range.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Return
        End If
        If GetFinYearByDate(dtFrom.Value) <> GetFinYearByDate(dtTo.Value) Then
            MsgBox("Date Range Shoud Be Within Same Finantial Year.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Return
        End If

        byteV_Type = GetVoucherTypeCodeToName(cmbVoucher.Text)
        FinYearCode = GetFinYearByDate(dtFrom.Value)

        SetGrid()

        If Grid.Rows <= 6 Then
            MsgBox("No any fee is received within selected date range.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Return
        End If

        PrintReport()

        Dim objPrinterSetup As New IntactPrinterSetup(strPrintSetupSource, PD)
        objPrinterSetup.ShowPrintDialog()
    End Sub

    ''' <summary>
    ''' Opens the extended settings dialog on the same settings key.
    ''' </summary>
    Private Sub lnkExtSetting_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkExtSetting.LinkClicked
        Dim rptFrmEx As New frmDetailFeeRegisterSetup

        rptFrmEx.strSource = strPrintSetupSource
        rptFrmEx.ShowDialog()
        rptFrmEx = Nothing
    End Sub

End Class
