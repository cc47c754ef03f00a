''' <summary>
''' Builds a fee distribution register for a chosen date range and sends it to a printer, a print
''' preview or a new Excel workbook. SetGrid fills the hidden Grid as a staging table. Its first
''' eight rows hold per-column metadata (ID, width, type, caption). Below them come one row per
''' visible voucher-type/course/part combination for each day, a subtotal row after each day and an
''' optional report total; subtotal and total rows are marked by "TOTTYPE" in column 1. Each output
''' button validates the dates, calls SetGrid and then HasFeeRows. Only after that does it either
''' write the grid into Excel or call PrintReport to load print settings before the dialog raises
''' PD_PrintPage. PD_PrintPage walks the grid page by page using form-level state (iRR, the header
''' flags, RepSection and the line coordinates) that persists between PrintPage events.
''' </summary>
Public Class frmFeeDistributionRegister
    Private SrNo As Integer
    ''' <summary>
    ''' Permission set for this form; only Perm.Print is checked, and it must equal "Y" before the
    ''' report is printed or exported.
    ''' </summary>
    Private Perm As New PermissionOnCCC(200)
    Private FinYearCode As Integer
    Private dtFromDate As Date
    Private dtToDate As Date
    Private byteV_Type As Byte
    ''' <summary>
    ''' Cursor-based print helper: StartPrintFrom sets the starting point, PrintField and
    ''' PrintFieldR place fields along the current line, NewLine moves down, and CurLine reads back
    ''' the current Y.
    ''' </summary>
    Private prnObj As New PrintReport
    Private Page As Long
    Dim MyFont As Font
    Dim MyTempFont As Font
    ''' <summary>
    ''' Flags reset by PrintReport and PD_PrintPage: IsReportHeader triggers the first-page setup
    ''' and IsPageHeader repeats the heading on each new page.
    ''' </summary>
    Dim IsReportHeader As Boolean
    Dim IsPageHeader As Boolean
    Dim IsReportFooter As Boolean
    Dim IsPageFooter As Boolean
    Dim LinePerPage As Single
    Dim YCo_ordinate As Single
    Dim LeftMarg As Single
    Dim RightMarg As Single
    Dim HeightOfNextLine As Single
    Dim LeftAline As New StringFormat 'For Vertical Alignment
    Dim CenterAline As New StringFormat
    Dim RightAline As New StringFormat
    ''' <summary>
    ''' Section selector for PD_PrintPage; only section 1 (detail) prints anything.
    ''' </summary>
    Dim RepSection As Byte
    Dim strCond As String
    Dim strFixCond As String
    Dim AligmentPara As Byte
    ''' <summary>
    ''' Divisor from print setup that turns the grid widths in metadata row 2 into print units.
    ''' </summary>
    Dim PrnPixelRatioX As Byte
    Dim NormalFontSize As Integer
    Dim NormalFontFace As String
    Dim strPrintSetupSource As String
    ''' <summary>
    ''' Top Y of the current band of vertical rules; after each printed row it becomes that row's
    ''' bottom, so the rules of consecutive rows join up.
    ''' </summary>
    Dim VLine_Y1 As Single
    Dim VLine_Y2 As Single
    Dim VLine_X As Single
    ''' <summary>
    ''' Right edge of the table, computed once per report in the first-page setup and used for every
    ''' horizontal rule and for the last vertical rule.
    ''' </summary>
    Dim VLine_XL As Single
    ''' <summary>
    ''' Row and column cursors shared by PD_PrintPage, where iRR keeps the next grid row to print
    ''' across pages, and by the Excel export; SetGrid declares locals with these names, so it does
    ''' not disturb them.
    ''' </summary>
    Dim iRR As Integer
    Dim iCC As Integer

    ''' <summary>
    ''' SetGrid, getNarration and getTH_ID each declare locals with these same names, so these
    ''' fields are not the ones they use.
    ''' </summary>
    Private cmd1 As OleDb.OleDbCommand
    Private dtRd1 As OleDb.OleDbDataReader

    ''' <summary>
    ''' Both pickers default to G__CUR_DATE. strPrintSetupSource is the key that every print-setup
    ''' lookup and dialog on this form uses. Grid stays hidden because it only stages data for
    ''' printing and Excel.
    ''' </summary>
    Private Sub frmFeeDistributionRegister_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = My.Forms.MDIParent1
        dtFromDate = G__CUR_DATE
        dtToDate = G__CUR_DATE
        strPrintSetupSource = "Fee Distribution Reg"
        dtFrom.Value = dtFromDate
        dtTo.Value = dtToDate
        dtFrom.Focus()
        Grid.Visible = False
    End Sub

    ''' <summary>
    ''' Asc of the typed character is compared with the Keys values: Escape closes the form and
    ''' Enter moves focus on by sending TAB.
    ''' </summary>
    Private Sub frmFeeDistributionRegister_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyCode As Short = Asc(e.KeyChar)
        If KeyCode = Keys.Escape Then
            ExitPoint()
        ElseIf KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyCode)
        If KeyCode = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reports whether SetGrid produced any non-zero fee amount. It scans data rows from row 8 (the
    ''' first row after the metadata rows) and skips TOTTYPE subtotal and total rows. It checks fee
    ''' columns from 9 onward through MSNum and returns True at the first non-zero cell. Columns 6
    ''' to 8 are not checked, so a range with students but only zero amounts still counts as empty.
    ''' </summary>
    Private Function HasFeeRows() As Boolean
        Dim r As Integer
        Dim c As Integer
        For r = 8 To Grid.Rows - 1
            If Trim(Grid.TextMatrix(r, 1)) <> "TOTTYPE" Then
                For c = 9 To Grid.Cols - 1
                    If MSNum(Grid.TextMatrix(r, c)) <> 0 Then Return True
                Next
            End If
        Next
        Return False
    End Function

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub


    ''' <summary>
    ''' Prints one page per call. IsReportHeader triggers one-time setup on the first page, and
    ''' IsPageHeader prints the title and column headings on each page. The row loop resumes from
    ''' iRR, which persists between calls. When the next line would cross the bottom margin, it sets
    ''' HasMorePages and returns early, leaving the flags so that the following call prints headings
    ''' and continues.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        If RepSection = 1 Then 'Printing Of Detail
            If Perm.Print <> "Y" Then
                MsgBox("You are not authorised to print this report.", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' Permission and admin-lock checks run here on every page because the preview and
            ' print buttons do not perform them first. The lock applies when the From date is on
            ' or before G__ADMIN_LOCK_DATE and the user type is not "A".
            If dtFrom.Value <= G__ADMIN_LOCK_DATE And Trim(G__CURRENT_UTYPE) <> "A" Then
                MsgBox("You Can't See The Report Before The Admin Lock Date. Meet administrator to unlock it.", MsgBoxStyle.Critical)
                dtFrom.Focus()
                Exit Sub
            End If

            ' First-page setup: the row cursor starts at the first non-fixed row and VLine_XL
            ' becomes the table's right edge. Each column with a positive width in row 2 adds
            ' width / PrnPixelRatioX + 5. For example, LeftMarg 50, three columns of width 1200
            ' and a ratio of 15 give 50 + 3 × 85 = 305, then +3 gives 308. Columns 0 to 5 get no
            ' width in SetGrid, so they add nothing and are never printed.
            If IsReportHeader = True Then
                MyFont = Nothing
                MyFont = New Font("Verdana", NormalFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
                HeightOfNextLine = MyFont.GetHeight(e.Graphics)
                YCo_ordinate = e.MarginBounds.Top()
                LeftMarg = e.MarginBounds.Left()
                Page = 1
                iRR = Grid.FixedRows
                iCC = Grid.FixedCols - 1
                VLine_XL = LeftMarg
                While iCC < Grid.Cols
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        VLine_XL = VLine_XL + Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                    End If
                    iCC = iCC + 1
                End While
                VLine_XL = VLine_XL + 3
                IsReportHeader = False
            End If

            ' Page heading: report title, company line, a rule at VLine_Y1, then captions taken
            ' from the last fixed row. VLine_Y1 remembers the top of the heading so the column
            ' rules can run down through the caption band.
            If IsPageHeader = True Then 'For Printing Of Column Headings
                MyTempFont = Nothing
                MyTempFont = New Font("Verdana", NormalFontSize + 8, FontStyle.Bold, GraphicsUnit.Pixel)
                e.Graphics.DrawString("****FEE DISTRIBUTION REGISTER****                 Session:" & G__CUR_FINYEARDESC, _
                    MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), _
                    CenterAline)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                MyTempFont = Nothing
                MyTempFont = New Font("Verdana", NormalFontSize + 4, FontStyle.Bold, GraphicsUnit.Pixel)
                e.Graphics.DrawString(Trim(G__COMPANYNAME) & ", " & Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), _
                                    MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, _
                                       MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                MyTempFont = Nothing
                MyTempFont = New Font("Verdana", 10, FontStyle.Bold, GraphicsUnit.Pixel)


                VLine_Y1 = YCo_ordinate
                'For Horizontal Line Parallel To RowHeading
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                ' Positions prnObj just inside the left margin; the heading captions are laid out
                ' along this line.
                prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)

                iCC = Grid.FixedCols - 1
                While iCC < Grid.Cols
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        If Mid(Grid.TextMatrix(4, iCC), 1, 1) = "S" Then
                            AligmentPara = 1 'Left
                        Else
                            AligmentPara = 1 'Left
                        End If
                        ' Captions of columns below 8 print flat. Columns 8 and up (student count
                        ' and the fee heads) go through PrintFieldR with the value 270, plus X, Y
                        ' and width adjustments read from this report's print setup, with the X
                        ' value negated.
                        If iCC < 8 Then
                            prnObj.PrintField(e, Trim(Grid.TextMatrix(Grid.FixedRows - 1, iCC)), Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, AligmentPara, MyTempFont, Brushes.Black)
                        Else
                            prnObj.PrintFieldR(e, Trim(Grid.TextMatrix(Grid.FixedRows - 1, iCC)), Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, AligmentPara, MyTempFont, Brushes.Black, 270, _
                            Val(GetPrintSetupEnvironment("X_Adjustment", Trim(strPrintSetupSource))) * -1, Val(GetPrintSetupEnvironment("Y_Adjustment", Trim(strPrintSetupSource))), Val(GetPrintSetupEnvironment("Width_Adjustment", Trim(strPrintSetupSource))))
                        End If
                    End If
                    iCC = iCC + 1
                End While

                ' The caption band is advanced by 3000 / PrnPixelRatioX, for example 200 with a
                ' ratio of 15, to leave room for the heading captions before the rules are drawn.
                prnObj.NewLine(3000 / PrnPixelRatioX)
                'Print Vertical Line
                iCC = Grid.FixedCols - 1
                VLine_X = LeftMarg
                VLine_Y2 = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2) 'Fisrt Column
                ' Vertical rules use the same width arithmetic as VLine_XL, offset by 3. The loop
                ' stops one column short because the last column's right rule is drawn at VLine_XL
                ' itself.
                While iCC < Grid.Cols - 1
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        VLine_X = VLine_X + Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX) + 5 'Print Rest Of The column
                        e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)
                    End If
                    iCC = iCC + 1
                End While
                e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2) 'For Last Column
                VLine_Y1 = VLine_Y2 'To Draw Line Parallel To Last Row

                'Print 1 Line After Heading Horizontal Line
                YCo_ordinate = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                IsPageHeader = False
            End If
            ' Detail loop: prints each grid row from iRR, with TOTTYPE rows in bold. It then draws
            ' that row's vertical rules and a bottom rule 10 units above prnObj.CurLine.
            While iRR < Grid.Rows

                iCC = Grid.FixedCols - 1
                While iCC < Grid.Cols
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        ' Metadata row 6 holds "S" for the date and narration columns and "N" for
                        ' the count and fee columns, so text gets alignment 1 and numbers get
                        ' alignment 3.
                        If Mid(Grid.TextMatrix(6, iCC), 1, 1) = "S" Then
                            AligmentPara = 1
                        Else
                            AligmentPara = 3
                        End If
                        ' The font is rebuilt per cell from NormalFontFace and NormalFontSize
                        ' loaded by PrintReport; MyFont keeps the last one built.
                        If Trim(Grid.TextMatrix(iRR, 1)) = "TOTTYPE" Then
                            MyFont = Nothing
                            MyFont = New Font(NormalFontFace, NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)
                        Else
                            MyFont = Nothing
                            MyFont = New Font(NormalFontFace, NormalFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
                        End If
                        prnObj.PrintField(e, Trim(Grid.TextMatrix(iRR, iCC)), Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, AligmentPara, MyFont, Brushes.Black)
                    End If
                    iCC = iCC + 1
                End While

                ' Each row advances 20 units, and the rules end 10 above the new line so they sit
                ' between this row and the next.
                prnObj.NewLine(20)
                'Print Vertical Line
                iCC = Grid.FixedCols - 1
                VLine_X = LeftMarg
                VLine_Y2 = prnObj.CurLine - 10
                e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2) 'Fisrt Column
                While iCC < Grid.Cols - 1
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        VLine_X = VLine_X + Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX) + 5 'Print Rest Of The column
                        e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)
                    End If
                    iCC = iCC + 1
                End While
                e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2) 'For Last Column
                VLine_Y1 = VLine_Y2 'To Draw Line Parallel To Last Row

                YCo_ordinate = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate - 10, VLine_XL, YCo_ordinate - 10)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                YCo_ordinate = prnObj.CurLine
                ' The page-break test uses HeightOfNextLine, measured from the regular font on the
                ' first page. iRR is advanced before returning so the next page starts with the
                ' following row. IsReportHeader stays False, so the cursor is not reset.
                If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                    IsPageHeader = True
                    e.HasMorePages = True
                    YCo_ordinate = e.MarginBounds.Top
                    iRR = iRR + 1
                    Page = Page + 1
                    Exit Sub
                End If
                iRR = iRR + 1
            End While
            MyTempFont = Nothing
            MyTempFont = New Font("Verdana", NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)
            MyTempFont = Nothing
            YCo_ordinate = prnObj.CurLine
            ' All rows are printed, so the flags are reset and RepSection moves past the detail
            ' section.
            IsReportHeader = True
            IsPageHeader = True
            RepSection = 2
        End If
        ' Runs when the detail section finishes or when RepSection is not 1. It leaves the flags
        ' set and RepSection at 1, so a later preview or print of the same document starts again
        ' from the first row; the early returns above skip it.
        IsReportHeader = True
        IsPageHeader = True
        RepSection = 1
    End Sub

    ''' <summary>
    ''' Exports the same grid to a new Excel workbook after the same date, permission and lock
    ''' checks. Unlike printing, every column from FixedCols - 1 is written regardless of its width
    ''' in row 2.
    ''' </summary>
    Private Sub cmdSenToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSenToExcel.Click
        If dtTo.Value < dtFrom.Value Then
            MsgBox("Invalid Date Range.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Exit Sub
        End If
        If GetFinYearByDate(dtFrom.Value) <> GetFinYearByDate(dtTo.Value) Then
            MsgBox("Date Range Shoud Be Within Same Finantial Year.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Exit Sub
        End If
        If Perm.Print <> "Y" Then
            MsgBox("You are not authorised to print this report.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If dtFrom.Value <= G__ADMIN_LOCK_DATE And Trim(G__CURRENT_UTYPE) <> "A" Then
            MsgBox("You Can't See The Report Before The Admin Lock Date. Meet administrator to unlock it.", MsgBoxStyle.Critical)
            dtFrom.Focus()
            Exit Sub
        End If

        ' SetGrid runs several queries per row and per day in the range, so it is wrapped in the
        ' wait window.
        ShowWaitWindow()
        SetGrid()
        HideWaitWindow()
        If Not HasFeeRows() Then
            MsgBox("No any fee is received within selected date range.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Exit Sub
        End If

        ' Row 1 takes the title and row 2 the company line, matching the printed heading; captions
        ' go in row 3 and data starts at row 4.
        Dim i As Excel.Application = New Excel.Application
        i.Caption = "Fee Distribution Register"
        i.Workbooks.Add()
        i.Cells.Range("A1").Value = "****FEE DISTRIBUTION REGISTER****                 Session:" & G__CUR_FINYEARDESC
        i.Cells.Range("A2").Value = Trim(G__COMPANYNAME) & ", " & Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2)

        iCC = Grid.FixedCols - 1
        ' ExcelColNo is passed to ExcelCol to build each cell address and is reset for every row,
        ' so grid column FixedCols - 1 always lands in the first sheet column.
        Dim ExcelColNo As Integer = 65 'A=65
        Dim ExcelRow As Long = 3
        While iCC < Grid.Cols
            i.Cells.Range(ExcelCol(ExcelColNo).Trim & ExcelRow.ToString.Trim).Value = Trim(Grid.TextMatrix(Grid.FixedRows - 1, iCC))
            iCC = iCC + 1
            ExcelColNo = ExcelColNo + 1
        End While
        ' After the caption loop, ExcelColNo points one past the last written column. ExcelColNo -
        ' 1 is therefore the right-hand edge used to bold, merge and size the three heading rows.
        i.Cells.Range("A1:" & ExcelCol(ExcelColNo - 1).Trim & "3").Font.Bold = True
        i.Cells.Range("A1:" & ExcelCol(ExcelColNo - 1).Trim & "1").Merge()
        i.Cells.Range("A2:" & ExcelCol(ExcelColNo - 1).Trim & "2").Merge()
        i.Cells.Range("A1:" & ExcelCol(ExcelColNo - 1).Trim & "1").Font.Size = 16
        i.Cells.Range("A2:" & ExcelCol(ExcelColNo - 1).Trim & "2").Font.Size = 14
        i.Cells.Range("A1:" & ExcelCol(ExcelColNo - 1).Trim & "2").HorizontalAlignment = 3
        ' Captions from column C onward are turned to 90 degrees; the first two columns keep
        ' horizontal headings and get fixed widths instead.
        i.Cells.Range("C3:" & ExcelCol(ExcelColNo - 1).Trim & "3").Orientation = 90
        i.Cells.Range("C3:" & ExcelCol(ExcelColNo - 1).Trim & "3").HorizontalAlignment = 3
        i.Cells.Range("A3").ColumnWidth = 15
        i.Cells.Range("B3").ColumnWidth = 24

        ExcelRow = ExcelRow + 1
        iRR = Grid.FixedRows
        While iRR < Grid.Rows
            iCC = Grid.FixedCols - 1
            ExcelColNo = 65 'A=65
            While iCC < Grid.Cols

                i.Cells.Range(ExcelCol(ExcelColNo).Trim & ExcelRow.ToString.Trim).Value = Trim(Grid.TextMatrix(iRR, iCC))
                ' TOTTYPE rows are bolded cell by cell, matching the bold subtotal lines on paper.
                If Trim(Grid.TextMatrix(iRR, 1)) = "TOTTYPE" Then
                    i.Cells.Range(ExcelCol(ExcelColNo).Trim & ExcelRow.ToString.Trim).Font.Bold = True
                Else
                    i.Cells.Range(ExcelCol(ExcelColNo).Trim & ExcelRow.ToString.Trim).Font.Bold = False
                End If
                ExcelColNo = ExcelColNo + 1
                iCC = iCC + 1
            End While
            iRR = iRR + 1
            ExcelRow = ExcelRow + 1
        End While
        ' ExcelRow has already moved past the last data row, hence ExcelRow - 1 for the bottom of
        ' the bordered range that starts at the caption row.
        i.Cells.Range("A3:" & ExcelCol(ExcelColNo - 1).Trim & (ExcelRow - 1).ToString.Trim).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
        i.Visible = True
    End Sub

    ''' <summary>
    ''' Rebuilds Grid from the database for the selected range. Rows 0–7 hold per-column metadata:
    ''' ID in row 0, "Y" in row 1, print width in row 2, S/N type in row 6 and caption in row 7.
    ''' Columns 6–8 are date, narration and student count, and each P_FeeDestribution row adds a fee
    ''' column from 9 onward in SeqNo order. Data rows follow, grouped per day unless chkSumUp is
    ''' checked.
    ''' </summary>
    Private Sub SetGrid()
        Dim cn As New OleDb.OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()
        Dim cmd1 As OleDb.OleDbCommand
        Dim dtRd1 As OleDb.OleDbDataReader
        Dim CurGridRow As Integer
        Dim strThVal As Double
        Dim dtFrom As Date
        Dim dtTo As Date
        Dim StudentCount As Integer
        Dim iCC As Integer
        Dim iRR As Integer
        ' Clear, then resetting to 9 columns and 8 rows, discards any previous run so each button
        ' call starts from the metadata rows only.
        Grid.Clear()
        Grid.Cols = 9
        Grid.Rows = 8
        cmd1 = New OleDb.OleDbCommand("Select ColID,ColTitle,ColWidth From P_FeeDestribution Order By SeqNo", cn)
        dtRd1 = cmd1.ExecuteReader

        ' The three fixed columns get width 1200 so they print; columns 0 to 5 hold keys but get
        ' no width.
        Grid.TextMatrix(0, 6) = "Date"
        Grid.TextMatrix(1, 6) = "Y"
        Grid.TextMatrix(2, 6) = 1200
        Grid.TextMatrix(3, 6) = ""
        Grid.TextMatrix(6, 6) = "S"
        Grid.TextMatrix(7, 6) = "Date"

        Grid.TextMatrix(0, 7) = "Narr"
        Grid.TextMatrix(1, 7) = "Y"
        Grid.TextMatrix(2, 7) = 1200
        Grid.TextMatrix(3, 7) = ""
        Grid.TextMatrix(6, 7) = "S"
        Grid.TextMatrix(7, 7) = "Course"

        Grid.TextMatrix(0, 8) = "Stud"
        Grid.TextMatrix(1, 8) = "Y"
        Grid.TextMatrix(2, 8) = 1200
        Grid.TextMatrix(3, 8) = ""
        Grid.TextMatrix(6, 8) = "N"
        Grid.TextMatrix(7, 8) = "No. of Students"


        ' One column per fee head. Row 6 "N" marks it numeric, and the printing, HasFeeRows and
        ' the totals all treat columns from 9 onward as amounts.
        While dtRd1.Read
            Grid.Cols = Grid.Cols + 1
            Grid.TextMatrix(0, Grid.Cols - 1) = dtRd1.GetString(0)
            Grid.TextMatrix(1, Grid.Cols - 1) = "Y"
            Grid.TextMatrix(2, Grid.Cols - 1) = dtRd1.GetInt32(2)
            Grid.TextMatrix(3, Grid.Cols - 1) = ""
            Grid.TextMatrix(4, Grid.Cols - 1) = ""
            Grid.TextMatrix(5, Grid.Cols - 1) = ""
            Grid.TextMatrix(6, Grid.Cols - 1) = "N"
            Grid.TextMatrix(7, Grid.Cols - 1) = dtRd1.GetString(1)
        End While
        cmd1 = Nothing
        dtRd1 = Nothing


        dtFrom = Me.dtFrom.Value
        dtTo = Me.dtTo.Value
        ' The local dtFrom walks one day at a time up to dtTo. Me.dtFrom and Me.dtTo still refer
        ' to the pickers, which is why the range captions use Me.
        While dtFrom <= dtTo
            ' The same distinct combinations are read for every day, so each day gets one row per
            ' combination even without amounts; HasFeeRows is what detects an all-zero result.
            cmd1 = New OleDb.OleDbCommand("Select Distinct EffectedVoucherTypeCode,CourseCode,PartSeqNo From P_FeeDistributionExp Where IsVisible='Y'", cn)
            dtRd1 = cmd1.ExecuteReader
            ' CurGridRow marks where this day's rows start, so the subtotal below covers only
            ' them.
            CurGridRow = Grid.Rows
            While dtRd1.Read
                Grid.Rows = Grid.Rows + 1
                Grid.TextMatrix(Grid.Rows - 1, 0) = dtRd1.GetByte(0)
                Grid.TextMatrix(Grid.Rows - 1, 1) = dtRd1.GetString(1)
                Grid.TextMatrix(Grid.Rows - 1, 2) = dtRd1.GetByte(2)
                If chkSumUp.Checked Then
                    ' With chkSumUp the date cell shows the whole range; otherwise it shows the
                    ' day being processed.
                    Grid.TextMatrix(Grid.Rows - 1, 6) = Format(Me.dtFrom.Value, "dd-MMM-yy") & " To " & Format(Me.dtTo.Value, "dd-MMM-yy")
                Else
                    Grid.TextMatrix(Grid.Rows - 1, 6) = Format(dtFrom, "dd-MMM-yy")
                End If
                ' Narration is looked up with the ID of the first fee column (column 9) only.
                Grid.TextMatrix(Grid.Rows - 1, 7) = getNarration(dtRd1.GetByte(0), dtRd1.GetString(1), dtRd1.GetByte(2), Grid.TextMatrix(0, 9))
                If chkSumUp.Checked Then
                    ' Student counts cover the whole range when summing up and the single day
                    ' otherwise; a count of zero is left blank.
                    StudentCount = GetNoOfStudentsInVoucher(dtFrom, dtTo, dtRd1.GetByte(0), dtRd1.GetString(1), dtRd1.GetByte(2))
                Else
                    StudentCount = GetNoOfStudentsInVoucher(dtFrom, dtFrom, dtRd1.GetByte(0), dtRd1.GetString(1), dtRd1.GetByte(2))
                End If

                If StudentCount = 0 Then
                    Grid.TextMatrix(Grid.Rows - 1, 8) = ""
                Else
                    Grid.TextMatrix(Grid.Rows - 1, 8) = StudentCount
                End If

                ' For each fee cell, getTH_ID finds the head ID configured for this combination
                ' and column. GetTransHeadValueFD then gets its value over the same date span,
                ' formatted to 2 decimals. When no mapping exists, an empty ID is still passed on.
                iCC = 9
                While iCC < Grid.Cols
                    Dim strTH_ID As String = getTH_ID(dtRd1.GetByte(0), dtRd1.GetString(1), dtRd1.GetByte(2), Trim(Grid.TextMatrix(0, iCC)))
                    If chkSumUp.Checked Then
                        strThVal = GetTransHeadValueFD(strTH_ID, Trim(Grid.TextMatrix(0, iCC)), dtFrom, dtTo)

                    Else
                        strThVal = GetTransHeadValueFD(strTH_ID, Trim(Grid.TextMatrix(0, iCC)), dtFrom, dtFrom)
                    End If
                    Grid.TextMatrix(Grid.Rows - 1, iCC) = FormatNum(strThVal, 2)
                    iCC = iCC + 1
                End While
            End While

            ' Subtotal row for the day, marked TOTTYPE so it prints bold and is left out of
            ' HasFeeRows and the report total. The inner loop sums rows CurGridRow to Grid.Rows -
            ' 2 and stops with iRR on the new row, which is where the sum is written. For example,
            ' data rows 8 and 9 put the subtotal in row 10.
            Grid.Rows = Grid.Rows + 1
            Grid.TextMatrix(Grid.Rows - 1, 1) = "TOTTYPE"
            Grid.TextMatrix(Grid.Rows - 1, 6) = "Total:->"
            iCC = 9
            While iCC < Grid.Cols
                iRR = CurGridRow
                strThVal = 0
                While iRR < Grid.Rows - 1
                    strThVal = strThVal + MSNum(Grid.TextMatrix(iRR, iCC))
                    iRR = iRR + 1
                End While
                Grid.TextMatrix(iRR, iCC) = FormatNum(strThVal, 2)
                iCC = iCC + 1
            End While
            ' In sum-up mode one pass already covers the whole range, so the jump ends the loop;
            ' otherwise the next day is processed.
            If chkSumUp.Checked Then GoTo Printtotal Else dtFrom = dtFrom.AddDays(1)

        End While

Printtotal:
        ' Optional report total row: sums every non-TOTTYPE row from row 8 in each fee column, so
        ' day subtotals are not counted twice. It writes the result into the new last row, where
        ' the inner loop stops.
        If chkPrnRepTot.Checked Then
            Grid.Rows = Grid.Rows + 1
            Grid.TextMatrix(Grid.Rows - 1, 1) = "TOTTYPE"
            Grid.TextMatrix(Grid.Rows - 1, 6) = "Report Total:->"
            Grid.TextMatrix(Grid.Rows - 1, 7) = Format(Me.dtFrom.Value, "dd-MMM-yy") & " To " & Format(Me.dtTo.Value, "dd-MMM-yy")

            iCC = 9
            While iCC < Grid.Cols
                iRR = 8
                strThVal = 0
                While iRR < Grid.Rows - 1
                    If Trim(Grid.TextMatrix(iRR, 1)) <> "TOTTYPE" Then
                        strThVal = strThVal + MSNum(Grid.TextMatrix(iRR, iCC))
                    End If
                    iRR = iRR + 1
                End While
                Grid.TextMatrix(iRR, iCC) = FormatNum(strThVal, 2)
                iCC = iCC + 1
            End While
        End If
        cmd1 = Nothing
        dtRd1 = Nothing
        cn.Close()
    End Sub

    ''' <summary>
    ''' Looks up TH_Narration for one voucher-type, course, part and column ID among visible rows,
    ''' on its own connection, returning the first match or an empty string. OleDb binds the ?
    ''' placeholders by position, so the parameters must be added in the same order the WHERE clause
    ''' lists them.
    ''' </summary>
    Private Function getNarration(ByVal VNo As Byte, ByVal CCode As String, ByVal PartNo As Byte, ByVal ColID As String)
        Dim cn As New OleDb.OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()
        Dim cmd1 As OleDb.OleDbCommand
        Dim dtRd1 As OleDb.OleDbDataReader
        Dim strNarr As String = ""
        cmd1 = New OleDb.OleDbCommand("Select TH_Narration From P_FeeDistributionExp Where EffectedVoucherTypeCode=? and CourseCode=? and PartSeqNo=? and ColID=? and IsVisible='Y'", cn)
        cmd1.Parameters.Add(New OleDb.OleDbParameter("@EffectedVoucherTypeCode", VNo))
        cmd1.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(CCode)))
        cmd1.Parameters.Add(New OleDb.OleDbParameter("@PartSeqNo", PartNo))
        cmd1.Parameters.Add(New OleDb.OleDbParameter("@ColID", Trim(ColID)))
        dtRd1 = cmd1.ExecuteReader
        If dtRd1.Read Then
            strNarr = dtRd1.GetString(0)
        End If
        cmd1 = Nothing
        dtRd1 = Nothing
        cn.Close()
        getNarration = strNarr
    End Function

    ''' <summary>
    ''' Same lookup as getNarration but returns TH_ID, which SetGrid passes to GetTransHeadValueFD;
    ''' an empty string comes back when no visible row matches.
    ''' </summary>
    Private Function getTH_ID(ByVal VNo As Byte, ByVal CCode As String, ByVal PartNo As Byte, ByVal ColID As String)
        Dim cn As New OleDb.OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()
        Dim cmd1 As OleDb.OleDbCommand
        Dim dtRd1 As OleDb.OleDbDataReader
        Dim strTH_ID As String = ""
        cmd1 = New OleDb.OleDbCommand("Select TH_ID From P_FeeDistributionExp Where EffectedVoucherTypeCode=? and CourseCode=? and PartSeqNo=? and ColID=? and IsVisible='Y'", cn)
        cmd1.Parameters.Add(New OleDb.OleDbParameter("@EffectedVoucherTypeCode", VNo))
        cmd1.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(CCode)))
        cmd1.Parameters.Add(New OleDb.OleDbParameter("@PartSeqNo", PartNo))
        cmd1.Parameters.Add(New OleDb.OleDbParameter("@ColID", Trim(ColID)))
        dtRd1 = cmd1.ExecuteReader
        If dtRd1.Read Then
            strTH_ID = dtRd1.GetString(0)
        End If
        cmd1 = Nothing
        dtRd1 = Nothing
        cn.Close()
        getTH_ID = strTH_ID
    End Function

    ''' <summary>
    ''' Prepares state for PD_PrintPage rather than printing. It resets the flags so printing starts
    ''' at the first row with headings, then loads the width ratio, font size and font face stored
    ''' under strPrintSetupSource. It must run before the dialog starts the document, since every
    ''' printed width is divided by PrnPixelRatioX. When Perm.Print is not "Y" it returns before
    ''' loading anything.
    ''' </summary>
    Private Sub PrintReport()
        If Perm.Print <> "Y" Then
            MsgBox("You are not authorised to print Pay Bill Register.", MsgBoxStyle.Information)
            Exit Sub
        End If
        IsReportHeader = True
        IsPageHeader = True
        IsReportFooter = False
        IsPageFooter = False
        RepSection = 1

        PrnPixelRatioX = GetPrintSetupEnvironment("Width_Ratio_Col", strPrintSetupSource)
        NormalFontSize = GetPrintSetupEnvironment("Normal_Font_Size", strPrintSetupSource)
        NormalFontFace = GetPrintSetupEnvironment("Normal_Font_Face", strPrintSetupSource)
        ' An empty face falls back to Verdana, the font the headings use in any case.
        If Trim(NormalFontFace) = "" Then NormalFontFace = "Verdana"
        LeftAline.Alignment = StringAlignment.Near
        CenterAline.Alignment = StringAlignment.Center
        RightAline.Alignment = StringAlignment.Far
    End Sub

    ''' <summary>
    ''' Opens the report setup dialog for the same source key that PrintReport and PD_PrintPage read
    ''' their settings from.
    ''' </summary>
    Private Sub cmdSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        Dim SetupFrm As New frmReportSetupDialog
        SetupFrm.strSource = strPrintSetupSource
        SetupFrm.ShowDialog()
        SetupFrm = Nothing
    End Sub

    ''' <summary>
    ''' Page setup for PD under the same source key.
    ''' </summary>
    Private Sub cmdPageSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPageSetting.Click
        Dim PrinterSetup As New IntactPrinting.IntactPrinterSetup(strPrintSetupSource, PD)
        PrinterSetup.ShowPageSetupDialog()
    End Sub

    ''' <summary>
    ''' Preview path: checks that the range is ordered and within one financial year, rebuilds the
    ''' grid and refuses an all-zero result. It then loads the print settings and opens the preview;
    ''' permission and lock checks happen inside PD_PrintPage.
    ''' </summary>
    Private Sub cmdPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintPreview.Click
        If dtTo.Value < dtFrom.Value Then
            MsgBox("Invalid Date Range.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Exit Sub
        End If
        If GetFinYearByDate(dtFrom.Value) <> GetFinYearByDate(dtTo.Value) Then
            MsgBox("Date Range Shoud Be Within Same Finantial Year.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Exit Sub
        End If

        ShowWaitWindow()
        SetGrid()
        HideWaitWindow()
        If Not HasFeeRows() Then
            MsgBox("No any fee is received within selected date range.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Exit Sub
        End If

        PrintReport()
        Dim PrinterSetup As New IntactPrinting.IntactPrinterSetup(strPrintSetupSource, PD)
        PrinterSetup.ShowPrintPreviewDialog()
    End Sub

    ''' <summary>
    ''' Same as the preview path but records FinYearCode and opens the print dialog; no wait window
    ''' is shown while the grid is built.
    ''' </summary>
    Private Sub cmdPrintReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintReport.Click
        If dtTo.Value < dtFrom.Value Then
            MsgBox("Invalid Date Range.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Exit Sub
        End If
        If GetFinYearByDate(dtFrom.Value) <> GetFinYearByDate(dtTo.Value) Then
            MsgBox("Date Range Shoud Be Within Same Finantial Year.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Exit Sub
        End If

        FinYearCode = GetFinYearByDate(dtFrom.Value)
        SetGrid()
        If Not HasFeeRows() Then
            MsgBox("No any fee is received within selected date range.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Exit Sub
        End If

        PrintReport()
        Dim PrinterSetup As New IntactPrinting.IntactPrinterSetup(strPrintSetupSource, PD)
        PrinterSetup.ShowPrintDialog()

    End Sub

    ''' <summary>
    ''' Opens a further setup form under the same source key.
    ''' </summary>
    Private Sub lnkExtSetting_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkExtSetting.LinkClicked
        Dim SetupFrm As New frmDetailFeeRegisterSetup
        SetupFrm.strSource = strPrintSetupSource
        SetupFrm.ShowDialog()
        SetupFrm = Nothing
    End Sub

End Class
