' Builds a fee-receipt register for a chosen date range and voucher type, with optional course,
' part, enrollment-type and user filters. The register can be printed through a PrintDocument or
' copied into an Excel workbook. SetGrid is the one data builder: it lays out one column per fee
' head plus group and grand total columns, fills one row per voucher, and inserts course and day
' subtotal rows, using the grid's top six rows as column metadata. The preview, print and Excel
' handlers each validate the dates, call SetGrid and then read the grid. Printing must call
' PrintReport before the dialog opens so that fonts, width ratio and header flags are ready for
' PD_PrintPage, which keeps its place between pages in form fields such as iRR and YCo_ordinate.
Option Strict Off
Option Explicit On
Imports CommonLibrary
Imports DatabaseLibrary
Imports IntactPrinting
Public Class frmDetailFeeRegister
    '*************************************************************
    'PURPOSE: Print Fee Register.
    '*************************************************************

    Private SrNo As Integer
    ''' <summary>
    ''' Permission holder for this screen; its Print value must be "Y" before the register can be
    ''' printed, previewed or exported.
    ''' </summary>
    Private Perm As New PermissionOnCCC(200)
    Private FinYearCode As Integer
    Private dtFromDate As Date
    Private dtToDate As Date
    ''' <summary>
    ''' Voucher type code used in every SetGrid query; it is refreshed from cmbVoucher before each
    ''' build, so the grid always matches the voucher shown.
    ''' </summary>
    Private byteV_Type As Byte

    ' For report...
    Private prnObj As New PrintReport
    ''' <summary>
    ''' Page counter, set to 1 in the report header and raised on each page break.
    ''' </summary>
    Private Page As Long
    Private MyFont As Font
    Private MyTempFont As Font
    ''' <summary>
    ''' IsReportHeader and IsPageHeader tell PD_PrintPage whether to start a new run and whether to
    ''' draw the title and captions on the current page; both are set True again at a page break or
    ''' when the report ends.
    ''' </summary>
    Private IsReportHeader As Boolean
    Private IsPageHeader As Boolean
    Private IsReportFooter As Boolean
    Private IsPageFooter As Boolean
    Private LinePerPage As Single
    ''' <summary>
    ''' Current vertical print position, carried from row to row and reset to the top margin when a
    ''' page breaks.
    ''' </summary>
    Private YCo_ordinate As Single
    Private LeftMarg As Single
    Private RightMarg As Single
    ''' <summary>
    ''' Height of one normal-font line, used to decide whether another row still fits above the
    ''' bottom margin.
    ''' </summary>
    Private HeightOfNextLine As Single
    Private LeftAline As New StringFormat
    Private CenterAline As New StringFormat
    Private RightAline As New StringFormat
    ''' <summary>
    ''' PD_PrintPage draws only while this is 1.
    ''' </summary>
    Private RepSection As Byte
    Private strCond As String
    Private strFixCond As String
    Private AligmentPara As Byte
    ''' <summary>
    ''' Divisor that turns grid column widths (grid row 2, such as 1500) into print units;
    ''' PrintReport loads it from the print setup.
    ''' </summary>
    Private PrnPixelRatioX As Byte
    Private NormalFontSize As Integer
    Private NormalFontFace As String
    ''' <summary>
    ''' Key under which this report's print setup values are read and saved by the setup dialogs.
    ''' </summary>
    Private strPrintSetupSource As String
    ''' <summary>
    ''' VLine_Y1 and VLine_Y2 bound the band whose vertical column separators are drawn after each
    ''' printed row; once the band is drawn, Y1 moves down to Y2.
    ''' </summary>
    Private VLine_Y1 As Single
    Private VLine_Y2 As Single
    Private VLine_X As Single
    ''' <summary>
    ''' Right edge of the printed table: the left margin plus every visible column width and its
    ''' spacing, measured once per run.
    ''' </summary>
    Private VLine_XL As Single
    ''' <summary>
    ''' Row and column cursors shared by printing and export; iRR keeps its value between PrintPage
    ''' calls, so the next page continues from the first unprinted row.
    ''' </summary>
    Private iRR As Integer 'For generate Grid...
    Private iCC As Integer
    Private cmd1 As System.Data.OleDb.OleDbCommand
    Private dtRd1 As System.Data.OleDb.OleDbDataReader

    ''' <summary>
    ''' Fills the voucher, course and user pickers and sets both dates to the current date; the grid
    ''' stays hidden because it only holds data for printing and export.
    ''' </summary>
    Private Sub frmDetailFeeRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '***************************
        'DEFINING VARIABLES.
        '***************************
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim dtRd As System.Data.OleDb.OleDbDataReader
        Dim cnTemp As New OleDb.OleDbConnection
        cnTemp.ConnectionString = ConString
        cnTemp.Open()

        MdiParent = MDIParent1
        dtFromDate = G__CUR_DATE
        dtToDate = G__CUR_DATE
        strPrintSetupSource = "Detail Fee Resister"

        ' Only receipt voucher types with codes above 100 and up to 102 are offered.
        cmd = New System.Data.OleDb.OleDbCommand("Select VoucherTypeName From tblVoucherType Where VoucherTypeCode>100 And " & _
                                            "VoucherTypeCode<=102 And VoucherCategory='REC'", cnTemp)
        dtRd = cmd.ExecuteReader
        cmbVoucher.Items.Clear()
        Do While dtRd.Read = True
            cmbVoucher.Items.Add(Trim(dtRd.GetString(0)))
        Loop
        cmd = Nothing
        dtRd = Nothing

        If cmbVoucher.Items.Count > 0 Then
            cmbVoucher.Text = cmbVoucher.Items.Item(0)
            ' The first voucher type becomes the default, so byteV_Type is set even if the user
            ' never opens the list.
            byteV_Type = GetVoucherTypeCodeToName(cmbVoucher.Text)
        End If

        cmd = New System.Data.OleDb.OleDbCommand("Select CourseCode From P_Course Where Active='Y'", cnTemp)
        dtRd = cmd.ExecuteReader
        cmbCourseCode.Items.Clear()
        ' "All" is placed first; SetGrid treats it as no course filter.
        cmbCourseCode.Items.Add("All")
        Do While dtRd.Read = True
            cmbCourseCode.Items.Add(Trim(dtRd.GetString(0)))
        Loop
        cmd = Nothing
        dtRd = Nothing
        cmbCourseCode.Text = "All"
        cmbPart.Text = "All"

        cmd = New System.Data.OleDb.OleDbCommand("Select U_ID From P_User Where Active='Y'", cnTemp)
        dtRd = cmd.ExecuteReader
        cmbUser.Items.Add("All")
        Do While dtRd.Read = True
            cmbUser.Items.Add(Trim(dtRd.GetString(0)))
        Loop
        cmd = Nothing
        dtRd = Nothing
        cmbEnrollmentType.Text = "All"
        ' Defaults to the logged-in user and shows that user's name.
        cmbUser.Text = Trim(G__CURRENT_UID)

        lblUserName.Text = G__CURRENT_UNAME
        dtFrom.Value = dtFromDate
        dtTo.Value = dtToDate
        dtFrom.Focus()
        Grid.Visible = False
        cnTemp.Close()
    End Sub

    ''' <summary>
    ''' Escape closes the form and Enter moves focus to the next control, so the filters can be
    ''' stepped through from the keyboard.
    ''' </summary>
    Private Sub frmDetailFeeRegister_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = vbKeyEscape Then
            'Escape Key Press.
            ExitPoint()
        ElseIf KeyAscii = vbKeyReturn Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Shows the chosen course's description and reloads its parts, starting with "All" and
    ''' resetting the part to it, so a part from the previous course is not carried over.
    ''' </summary>
    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim dtRd As System.Data.OleDb.OleDbDataReader
        Dim cnTemp As New OleDb.OleDbConnection
        cnTemp.ConnectionString = ConString
        cnTemp.Open()
        '-------------------------------------------
        If Trim(cmbCourseCode.Text) <> "" Then
            txtCourseDescription.Text = GetCourseDescToCourseCode(cmbCourseCode.Text)
            cmd = New System.Data.OleDb.OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", cnTemp)
            cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            dtRd = cmd.ExecuteReader
            cmbPart.Items.Clear()
            cmbPart.Items.Add("All")
            Do While dtRd.Read = True
                cmbPart.Items.Add(Trim(dtRd.GetString(0)))
            Loop

            cmbPart.Text = "All"
        End If

        cnTemp.Close()
    End Sub

    ''' <summary>
    ''' Looks up and shows the name for the user ID now in cmbUser.
    ''' </summary>
    Private Sub cmbUser_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUser.SelectedValueChanged
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim cnTemp As New OleDb.OleDbConnection
        cnTemp.ConnectionString = ConString
        cnTemp.Open()
        cmd = New System.Data.OleDb.OleDbCommand("Select U_Name From P_User Where U_ID=?", cnTemp)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@U_ID", Trim(cmbUser.Text)))
        lblUserName.Text = Trim(cmd.ExecuteScalar)
        cmd = Nothing
        cnTemp.Close()
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub

    ''' <summary>
    ''' Draws one page of the register from the grid built by SetGrid. On the first call of a run it
    ''' measures the table width and points iRR at the first data row. On each page it draws the
    ''' title, company line and captions, then a date head and rows until the page is full. A full
    ''' page sets HasMorePages and returns with iRR on the next row; when all rows are done, the
    ''' flags are reset for a fresh run.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        '---------------------------------------------------
        'CALL CONCERN REPORT...................
        '---------------------------------------------------
        If RepSection = 1 Then
            '---------------------------------------------------
            'CHECK THE PERMISSION.
            '---------------------------------------------------
            If Perm.Print <> "Y" Then
                ' The permission and lock-date checks run on every page; failing either returns
                ' without drawing, and HasMorePages stays false, so printing stops.
                MsgBox("You are not authorised to print this report.", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' Non-admin users cannot report on a range that starts on or before the admin lock
            ' date.
            If dtFrom.Value <= G__ADMIN_LOCK_DATE And Trim(G__CURRENT_UTYPE) <> "A" Then
                MsgBox("You Can't See The Report Before The Admin Lock Date. Meet administrator to unlock it.", MsgBoxStyle.Critical)
                dtFrom.Focus()
                Exit Sub
            End If

            ' Done once per run: sets the normal font and line height, starts at the top margin
            ' and measures the table's right edge.
            If IsReportHeader = True Then
                MyFont = Nothing
                MyFont = New Font("Verdana", NormalFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
                HeightOfNextLine = MyFont.GetHeight(e.Graphics)

                YCo_ordinate = e.MarginBounds.Top
                LeftMarg = e.MarginBounds.Left
                Page = 1
                iRR = Grid.FixedRows

                iCC = Grid.FixedCols - 1
                VLine_XL = LeftMarg
                ' Only columns whose width in grid row 2 is above zero are counted. Example: with
                ' PrnPixelRatioX 15, the 1500-wide serial column adds 100 plus 5 spacing, and a
                ' 1000-wide fee head adds about 66.7 plus 5.
                Do Until iCC >= Grid.Cols
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        VLine_XL = VLine_XL + Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                    End If
                    iCC = iCC + 1
                Loop
                VLine_XL = VLine_XL + 3
                IsReportHeader = False
            End If

            ' Page header: report title with the session, company name and address, a top rule and
            ' the column captions.
            If IsPageHeader = True Then
                MyTempFont = Nothing
                MyTempFont = New Font("Verdana", NormalFontSize + 8, FontStyle.Bold, GraphicsUnit.Pixel)
                '-------------------------------------------
                e.Graphics.DrawString("****FEE DETAILS REGISTER****                 Session:" & G__CUR_FINYEARDESC, MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate += MyTempFont.GetHeight(e.Graphics)

                MyTempFont = Nothing
                MyTempFont = New Font("Verdana", NormalFontSize + 4, FontStyle.Bold, GraphicsUnit.Pixel)
                '-------------------------------------------
                e.Graphics.DrawString(Trim(G__COMPANYNAME) & ", " & Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate += MyTempFont.GetHeight(e.Graphics)

                MyTempFont = Nothing
                MyTempFont = New Font("Verdana", 10, FontStyle.Bold, GraphicsUnit.Pixel)
                VLine_Y1 = YCo_ordinate

                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)

                YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
                prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)

                ' Captions come from the row just above the data rows. The eight fixed columns are
                ' printed with PrintField. Fee-head and total columns from index 8 onward go
                ' through PrintFieldR, with 270 and the X (negated), Y and width adjustments
                ' stored in the print setup.
                iCC = Grid.FixedCols - 1
                Do Until iCC >= Grid.Cols
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        If Mid(Grid.TextMatrix(4, iCC), 1, 1) = "S" Then
                            AligmentPara = 1
                        Else
                            AligmentPara = 1
                        End If

                        If (iCC < 8) Then
                            prnObj.PrintField(e, Trim(Grid.TextMatrix(Grid.FixedRows - 1, iCC)), Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, AligmentPara, MyTempFont, Brushes.Black)
                        Else
                            prnObj.PrintFieldR(e, Trim(Grid.TextMatrix(Grid.FixedRows - 1, iCC)), Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, AligmentPara, MyTempFont, Brushes.Black, 270, -1 * Val(GetPrintSetupEnvironment("X_Adjustment", Trim(strPrintSetupSource))), Val(GetPrintSetupEnvironment("Y_Adjustment", Trim(strPrintSetupSource))), Val(GetPrintSetupEnvironment("Width_Adjustment", Trim(strPrintSetupSource))))
                        End If

                    End If
                    iCC = iCC + 1
                Loop


                ' Leaves a caption band 1000 grid units tall, converted by the same ratio, then
                ' draws the left border from the top rule down to the band's bottom.
                prnObj.NewLine(1000 / PrnPixelRatioX)
                '---Go Line By Line....
                iCC = Grid.FixedCols - 1
                VLine_X = LeftMarg
                VLine_Y2 = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)
                ' Separators stop one column short of the last, because the right border is drawn
                ' separately at VLine_XL; each separator sits 3 units right of its column's end.
                Do Until iCC >= Grid.Cols - 1
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        VLine_X = VLine_X + Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                        e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)
                    End If
                    iCC = iCC + 1
                Loop

                e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)
                VLine_Y1 = VLine_Y2

                YCo_ordinate = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                ' The gap below the caption band uses the normal font height set in the report
                ' header.
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                IsPageHeader = False
            End If


            ' Outer loop: each pass prints a date head taken from column 3 of the current row.
            ' This is also how every continued page starts with the date of its first row.
            Do While iRR < Grid.Rows
                prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)

                '***************************
                'DATE HEAD.
                '***************************
                prnObj.PrintField(e, Grid.TextMatrix(iRR, 3), Val(Trim(Grid.TextMatrix(2, 1)) / PrnPixelRatioX), 5, 1, MyTempFont, Brushes.Black)

                prnObj.NewLine(20)

                ' The date-head band starts 10 units above the new line. The left and right
                ' borders run from there to the previous row's bottom (VLine_Y2), and a rule is
                ' drawn across under the date.
                VLine_Y1 = prnObj.CurLine - 10
                e.Graphics.DrawLine(Pens.Black, LeftMarg, VLine_Y1, LeftMarg, VLine_Y2)

                YCo_ordinate = prnObj.CurLine

                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate - 10, VLine_XL, YCo_ordinate - 10)

                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
                e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)

                ' Inner loop prints rows until the page fills or the grid ends; the date head of
                ' each following day is printed inside it, after that day's total.
                Do Until iRR >= Grid.Rows

                    iCC = Grid.FixedCols - 1
                    ' Subtotal-only mode skips each data row and prints only rows marked TOTTYPE
                    ' in column 1. A course total row copies its Course-Part text from the row
                    ' above, which is the last row of that course, so the course is named. This
                    ' writes into the grid itself, and the Excel export does the same.
                    If chkSubTotOnly.Checked = True Then
                        If Trim(Grid.TextMatrix(iRR, 1)) <> "TOTTYPE" Then
                            iRR = iRR + 1
                            GoTo NextRow
                        Else
                            If Trim(Grid.TextMatrix(iRR, 5)) = "Course Total :->" Then Grid.TextMatrix(iRR, 6) = Trim(Grid.TextMatrix(iRR - 1, 6))
                        End If
                    End If

                    Do Until iCC >= Grid.Cols
                        If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                            ' Text columns (type in grid row 4 starting with "S") use alignment 1
                            ' and all others use 3.
                            If Mid(Grid.TextMatrix(4, iCC), 1, 1) = "S" Then
                                AligmentPara = 1
                            Else
                                AligmentPara = 3
                            End If
                            ' Total rows print bold. Rows flagged "C" are struck through, with
                            ' their "__TOT__" columns bold and struck. Other rows are regular,
                            ' with bold "__TOT__" columns.
                            If Trim(Grid.TextMatrix(iRR, 1)) = "TOTTYPE" Then
                                MyFont = Nothing
                                MyFont = New Font(NormalFontFace, NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)
                            ElseIf Trim(Grid.TextMatrix(iRR, 4)) = "C" Then
                                MyFont = Nothing
                                MyFont = New Font(NormalFontFace, NormalFontSize, FontStyle.Strikeout, GraphicsUnit.Pixel)

                                If Grid.TextMatrix(0, iCC) = "__TOT__" Then
                                    MyFont = Nothing
                                    MyFont = New Font(NormalFontFace, NormalFontSize, FontStyle.Bold + FontStyle.Strikeout, GraphicsUnit.Pixel)
                                End If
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
                    Loop

                    ' Each row is 20 units tall; its separators run from the band top to 10 units
                    ' above the new line, and the rule under the row is drawn at that same height.
                    prnObj.NewLine(20)
                    iCC = Grid.FixedCols - 1
                    VLine_X = LeftMarg
                    VLine_Y2 = prnObj.CurLine - 10
                    e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)

                    Do Until iCC >= Grid.Cols - 1
                        If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                            VLine_X = VLine_X + Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                            e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)
                        End If
                        iCC = iCC + 1
                    Loop

                    e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)
                    VLine_Y1 = VLine_Y2

                    YCo_ordinate = prnObj.CurLine

                    e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate - 10, VLine_XL, YCo_ordinate - 10)

                    YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                    ' The next row starts wherever the print object left its current line.
                    YCo_ordinate = prnObj.CurLine

                    ' A page break happens only if the next line would pass the bottom margin and
                    ' another row remains. iRR is moved past the printed row before returning, so
                    ' the next PrintPage call resumes on the following row. If this was the last
                    ' row, the page simply finishes.
                    If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom AndAlso iRR + 1 < Grid.Rows Then
                        IsPageHeader = True
                        e.HasMorePages = True
                        YCo_ordinate = e.MarginBounds.Top
                        iRR = iRR + 1
                        Page += 1
                        Exit Sub
                    Else
                        ' After a day total (a TOTTYPE row that is not a course total) with more
                        ' rows to come, the next row's date is printed as a new date head on the
                        ' same page.
                        If (Trim(Grid.TextMatrix(iRR, 1)) = "TOTTYPE") And (iRR + 1 < Grid.Rows) And (Trim(Grid.TextMatrix(iRR, 5)) <> "Course Total :->") Then
                            '------------------------------------------
                            'Next date head display.
                            '------------------------------------------
                            prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)
                            prnObj.PrintField(e, Grid.TextMatrix(iRR + 1, 3), Val(Trim(Grid.TextMatrix(2, 1)) / PrnPixelRatioX), 5, 1, MyTempFont, Brushes.Black)

                            prnObj.NewLine(20)

                            VLine_Y1 = prnObj.CurLine - 10
                            e.Graphics.DrawLine(Pens.Black, LeftMarg, VLine_Y1, LeftMarg, VLine_Y2)

                            YCo_ordinate = prnObj.CurLine
                            e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate - 10, VLine_XL, YCo_ordinate - 10)

                            YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
                            e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)
                        End If
                    End If

                    iRR = iRR + 1
NextRow:
                Loop
            Loop

            MyTempFont = Nothing
            MyTempFont = New Font("Verdana", NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)


            MyTempFont = Nothing

            ' All rows are printed; HasMorePages stays false, so the document ends with this page.
            YCo_ordinate = prnObj.CurLine
            IsReportHeader = True
            IsPageHeader = True
            RepSection = 2

        End If

        '---------------------------------------------------
        'SET VARIABLES FOR NEXT PAGE....
        '---------------------------------------------------
        IsReportHeader = True
        ' Reached only when a page ends without a break; the flags and section are restored so
        ' that a later printing of PD starts again from the report header.
        IsPageHeader = True
        RepSection = 1
    End Sub

    ''' <summary>
    ''' Exports the same register to a new, visible Excel workbook: title and company in merged rows
    ''' 1 and 2, captions in row 3, and data from row 4 with a date line before each day. It repeats
    ''' the permission, lock-date and range checks itself because it does not go through
    ''' PD_PrintPage.
    ''' </summary>
    Private Sub cmdSenToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSenToExcel.Click
        If Perm.Print <> "Y" Then
            MsgBox("You are not authorised to print this report.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If dtFrom.Value <= G__ADMIN_LOCK_DATE And Trim(G__CURRENT_UTYPE) <> "A" Then
            MsgBox("You Can't See The Report Before The Admin Lock Date. Meet administrator to unlock it.", MsgBoxStyle.Critical)
            dtFrom.Focus()
            Exit Sub
        End If

        If dtTo.Value < dtFrom.Value Then
            MsgBox("Invalid Date Range.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Exit Sub
        End If

        ' Both ends of the range must fall in the same financial year.
        If GetFinYearByDate(dtFrom.Value) <> GetFinYearByDate(dtTo.Value) Then
            MsgBox("Date Range Shoud Be Within Same Finantial Year.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Exit Sub
        End If

        byteV_Type = GetVoucherTypeCodeToName(cmbVoucher.Text)
        ShowWaitWindow()
        SetGrid()
        HideWaitWindow()
        ' The first six rows are metadata, so six or fewer rows means SetGrid found no vouchers.
        If Grid.Rows <= 6 Then
            MsgBox("No any fee is received within selected date range.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Exit Sub
        End If
        '*******************************

        'DEFINING VARIABLES.

        '*******************************

        Dim objApp As New Excel.Application
        Dim oRange As Excel.Range
        Dim lng1 As Long
        Dim icol As Integer
        '-------------CREATE BOOK
        objApp.Caption = "Fee Details Register"
        objApp.Workbooks.Add()
        objApp.Cells.Range("A1").Value = "****FEE DETAILS REGISTER****                 Session:" & G__CUR_FINYEARDESC
        oRange = objApp.Cells.Range("A2")
        oRange.Value = Trim(G__COMPANYNAME) & ", " & Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2)
        '--------------------
        iCC = Grid.FixedCols - 1
        ' icol counts visible columns as character codes starting at Asc("A"), and lng1 is the
        ' sheet row; ExcelCol turns icol into the column part of each cell address.
        icol = Asc("A")
        lng1 = 3
        Do Until iCC >= Grid.Cols
            If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                objApp.Cells.Range(ExcelCol(icol).Trim & lng1.ToString.Trim).Value = Trim(Grid.TextMatrix(Grid.FixedRows - 1, iCC))
                icol = icol + 1
            End If
            iCC = iCC + 1
        Loop

        '--------------------
        objApp.Cells.Range("A1:" + ExcelCol(icol - 1).Trim & "3").Font.Bold = True
        objApp.Cells.Range("A1:" + ExcelCol(icol - 1).Trim & "1").Merge()
        objApp.Cells.Range("A2:" + ExcelCol(icol - 1).Trim & "2").Merge()
        objApp.Cells.Range("A1:" + ExcelCol(icol - 1).Trim & "1").Font.Size = 16
        objApp.Cells.Range("A2:" + ExcelCol(icol - 1).Trim & "2").Font.Size = 14
        objApp.Cells.Range("A1:" + ExcelCol(icol - 1).Trim & "2").HorizontalAlignment = 3
        objApp.Cells.Range("C3:" + ExcelCol(icol - 1).Trim & "3").Orientation = 90
        objApp.Cells.Range("C3:" + ExcelCol(icol - 1).Trim & "3").HorizontalAlignment = 3
        objApp.Cells.Range("A3").ColumnWidth = 15
        objApp.Cells.Range("B3").ColumnWidth = 24

        lng1 = lng1 + 1
        icol = Asc("A")
        '--------------FILL DATA
        iRR = Grid.FixedRows
        ' Same walk as printing: a date in column A before the first day, then the rows. lng1
        ' advances only for written rows, so rows skipped in subtotal-only mode leave no gaps.
        Do While iRR < Grid.Rows
            objApp.Cells.Range(ExcelCol(icol).Trim & lng1.ToString.Trim).Value = Grid.TextMatrix(iRR, 3)
            lng1 = lng1 + 1
            Do Until iRR >= Grid.Rows
                iCC = Grid.FixedCols - 1
                icol = Asc("A")
                ' Same subtotal-only filter and course-name copy as in PD_PrintPage.
                If chkSubTotOnly.Checked = True Then
                    If Trim(Grid.TextMatrix(iRR, 1)) <> "TOTTYPE" Then
                        iRR = iRR + 1
                        GoTo NextRow
                    Else
                        If Trim(Grid.TextMatrix(iRR, 5)) = "Course Total :->" Then Grid.TextMatrix(iRR, 6) = Trim(Grid.TextMatrix(iRR - 1, 6))
                    End If


                End If
                Do Until iCC >= Grid.Cols

                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        objApp.Cells.Range(ExcelCol(icol).Trim & lng1.ToString.Trim).Value = Trim(Grid.TextMatrix(iRR, iCC))
                        ' Formatting mirrors the printout: bold totals, struck-through "C" rows
                        ' and bold "__TOT__" columns.
                        If Trim(Grid.TextMatrix(iRR, 1)) = "TOTTYPE" Then
                            objApp.Cells.Range(ExcelCol(icol).Trim & lng1.ToString.Trim).Font.Bold = True
                        ElseIf Trim(Grid.TextMatrix(iRR, 4)) = "C" Then
                            objApp.Cells.Range(ExcelCol(icol).Trim & lng1.ToString.Trim).Font.StrikeThrough = True
                            If Grid.TextMatrix(0, iCC) = "__TOT__" Then
                                objApp.Cells.Range(ExcelCol(icol).Trim & lng1.ToString.Trim).Font.Bold = True
                                objApp.Cells.Range(ExcelCol(icol).Trim & lng1.ToString.Trim).Font.StrikeThrough = True
                            End If
                        Else
                            objApp.Cells.Range(ExcelCol(icol).Trim & lng1.ToString.Trim).Font.Bold = False
                            If Grid.TextMatrix(0, iCC) = "__TOT__" Then
                                objApp.Cells.Range(ExcelCol(icol).Trim & lng1.ToString.Trim).Font.Bold = True
                            End If
                        End If

                        icol = icol + 1
                    End If
                    iCC = iCC + 1
                Loop
                ' After a day total with more rows to come, the next day's date is written on the
                ' sheet row right after that total.
                If Trim(Grid.TextMatrix(iRR, 1)) = "TOTTYPE" And (iRR + 1 < Grid.Rows) And (Trim(Grid.TextMatrix(iRR, 5)) <> "Course Total :->") Then
                    '------------------------------------------
                    'Next date head display.
                    '------------------------------------------
                    lng1 = lng1 + 1
                    objApp.Cells.Range(ExcelCol(Asc("A")).Trim & lng1.ToString.Trim).Value = Grid.TextMatrix(iRR + 1, 3)

                    '***************************************
                End If
                iRR = iRR + 1
                lng1 = lng1 + 1
NextRow:
            Loop
        Loop
        ' Borders run from the caption row to the last written row; icol here is one past the last
        ' visible column of the final row.
        objApp.Cells.Range("A3:" & ExcelCol(icol - 1).Trim & (lng1 - 1).ToString.Trim).Borders.Linestyle = 1
        objApp.Visible = True
    End Sub

    ''' <summary>
    ''' Rebuilds the grid for the current filters. Rows 0 to 5 hold column metadata: 0 is the
    ''' fee-head code or "__TOT__", 1 is "Y" for columns that take subtotals, 2 is the width (0
    ''' hides the column from print and export), 3 is the group title, 4 is "S__" for text columns
    ''' and 5 is the caption. Columns 0 to 7 are fixed voucher fields, and fee heads start at column
    ''' 8.
    ''' </summary>
    Private Sub SetGrid()
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim lTotal, lRowTotal, dTemp As Double
        Dim dtRd As System.Data.OleDb.OleDbDataReader
        Dim cnTemp As New OleDb.OleDbConnection
        Dim SRow_HalfDayOne As Long
        Dim SRow_HalfDayTwo As Long
        Dim SRow_FullDay As Long
        Dim SRow_PartOneTotal As Long
        Dim LTS1 As String
        Dim LTS2 As String

        Dim bytPart_Seq_No As Byte
        Dim strTempCond1 As String
        Dim iCCC As Integer
        Dim strFirstFinHeadDesc As String

        'TEMPVARIABLES
        cnTemp.ConnectionString = ConString
        cnTemp.Open()
        ' The Finally block closes the connection even if a query or grid step fails.
        Try

        '-------------------------------------------
        Grid.Clear()
        '-------------------------------------------
        Grid.Cols = 8
        Grid.Rows = 6

        bytPart_Seq_No = GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text)

        ' Fee heads for this voucher type and session come in group order, then sequence order.
        ' When the group title changes, a "__TOT__" column for the finished group is inserted
        ' before the new head. Example: heads A and B in group G1 and C in G2 give A, B, "TOTAL :
        ' G1", C, then "TOTAL : G2" and "TOTAL" added below.
        cmd = New System.Data.OleDb.OleDbCommand("Select FH_Code,GroupTitle From P_FH_InVoucher Where V_Type=" & byteV_Type & " And " & _
                                                 "SessionCode=" & G__CUR_SESSIONCODE & " Order By GroupSeqNo,Sequence_No", cnTemp)
        dtRd = cmd.ExecuteReader
        strFirstFinHeadDesc = ""
        Do While dtRd.Read = True
            If Trim(strFirstFinHeadDesc) <> "" And strFirstFinHeadDesc <> dtRd.GetString(1) Then
                '-------------------------------------------
                'Add total field in grid
                '-------------------------------------------
                Grid.Cols = Grid.Cols + 1
                Grid.TextMatrix(0, Grid.Cols - 1) = "__TOT__"
                Grid.TextMatrix(1, Grid.Cols - 1) = "Y"
                Grid.TextMatrix(2, Grid.Cols - 1) = 1050
                Grid.TextMatrix(3, Grid.Cols - 1) = dtRd.GetString(1)
                '-------------
                Grid.TextMatrix(4, Grid.Cols - 1) = ""
                Grid.TextMatrix(5, Grid.Cols - 1) = "TOTAL : " & strFirstFinHeadDesc
            End If


            Grid.Cols = Grid.Cols + 1
            Grid.TextMatrix(0, Grid.Cols - 1) = dtRd.GetString(0)
            Grid.TextMatrix(1, Grid.Cols - 1) = "Y"
            Grid.TextMatrix(2, Grid.Cols - 1) = 1000
            Grid.TextMatrix(3, Grid.Cols - 1) = dtRd.GetString(1)
            '-------------
            Grid.TextMatrix(4, Grid.Cols - 1) = ""
            Grid.TextMatrix(5, Grid.Cols - 1) = GetFH_DescToFH_Code(dtRd.GetString(0))
            strFirstFinHeadDesc = dtRd.GetString(1)
        Loop
        cmd = Nothing
        dtRd = Nothing
        '****ADDING TOTAL HEAD...
        Grid.Cols = Grid.Cols + 1
        Grid.TextMatrix(0, Grid.Cols - 1) = "__TOT__"
        Grid.TextMatrix(1, Grid.Cols - 1) = "Y"
        Grid.TextMatrix(2, Grid.Cols - 1) = 1050
        Grid.TextMatrix(3, Grid.Cols - 1) = ""
        Grid.TextMatrix(4, Grid.Cols - 1) = ""
        Grid.TextMatrix(5, Grid.Cols - 1) = "TOTAL : " & strFirstFinHeadDesc

        '****ADDING EXTRA COLUMN FOR SUBTOTAL PER DAY...
        Grid.Cols = Grid.Cols + 1
        Grid.TextMatrix(0, Grid.Cols - 1) = "__TOT__"
        Grid.TextMatrix(1, Grid.Cols - 1) = "Y"
        Grid.TextMatrix(2, Grid.Cols - 1) = 1100
        Grid.TextMatrix(3, Grid.Cols - 1) = strFirstFinHeadDesc
        Grid.TextMatrix(4, Grid.Cols - 1) = ""
        Grid.TextMatrix(5, Grid.Cols - 1) = "TOTAL"


        LTS1 = ""

        ' Filters become SQL text with "?" placeholders. The parameters below are added in the
        ' same order their placeholders appear (course, enrollment type, user), which OLE DB's
        ' positional parameters require.
        If Trim(cmbCourseCode.Text) <> "All" Then
            If Trim(cmbPart.Text) <> "All" Then
                strTempCond1 = " And CourseCode=? And Part_Seq_No=" & bytPart_Seq_No & " "
            Else
                strTempCond1 = " And CourseCode=? "
            End If
        Else
            strTempCond1 = ""
        End If

        If Trim(cmbEnrollmentType.Text) <> "All" Then
            strTempCond1 = strTempCond1 & " And Registration_No In ( Select Registration_No From P_Student Where EnrollmentType=?) "
        End If

        ' Vouchers are ordered by date, course, part, book and serial; this order is what lets the
        ' course and day breaks below be found by comparing each voucher with the one before.
        If Trim(cmbUser.Text) = "All" Then
            cmd = New System.Data.OleDb.OleDbCommand("Select BookNo,VSrNo,V_No,V_Type,V_Date,Registration_No,CourseCode,Part_Seq_No,Flag,UserCode From P_FeeVoucher Where V_Type=" & byteV_Type & " And V_Date >=" & MakeDateConstForDisp(dtFrom.Value, G__DATABASE_ENV) & " And V_Date <=" & MakeDateConstForDisp(dtTo.Value, G__DATABASE_ENV) & strTempCond1 & " Order By V_Date,CourseCode,Part_Seq_No,BookNo,VSrNo", cnTemp)
        Else
            cmd = New System.Data.OleDb.OleDbCommand("Select BookNo,VSrNo,V_No,V_Type,V_Date,Registration_No,CourseCode,Part_Seq_No,Flag,UserCode From P_FeeVoucher Where V_Type=" & byteV_Type & " And V_Date >=" & MakeDateConstForDisp(dtFrom.Value, G__DATABASE_ENV) & " And V_Date <=" & MakeDateConstForDisp(dtTo.Value, G__DATABASE_ENV) & strTempCond1 & " And UserCode=? Order By V_Date,CourseCode,Part_Seq_No,BookNo,VSrNo", cnTemp)
        End If
        If Trim(cmbCourseCode.Text) <> "All" Then cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        If Trim(cmbEnrollmentType.Text) <> "All" Then cmd.Parameters.Add(New OleDb.OleDbParameter("@EnrollmentType", Trim(cmbEnrollmentType.Text)))
        If Trim(cmbUser.Text) <> "All" Then cmd.Parameters.Add(New OleDb.OleDbParameter("@UserCode", Trim(cmbUser.Text)))

        dtRd = cmd.ExecuteReader

        'Grids Fixed Value....Text,Visible&width
        Grid.TextMatrix(5, 0) = "(Book No.)Sr.No."
        Grid.TextMatrix(2, 0) = 1500
        Grid.TextMatrix(4, 0) = "S__"

        Grid.TextMatrix(5, 1) = "V_No"
        Grid.TextMatrix(2, 1) = 0
        Grid.TextMatrix(4, 1) = "S__"

        Grid.TextMatrix(5, 2) = "V_type"
        Grid.TextMatrix(2, 2) = 0
        Grid.TextMatrix(4, 2) = "S__"

        Grid.TextMatrix(5, 3) = "V_Date"
        Grid.TextMatrix(2, 3) = 0
        Grid.TextMatrix(4, 3) = "S__"

        Grid.TextMatrix(5, 4) = "Flag"
        Grid.TextMatrix(2, 4) = 0
        Grid.TextMatrix(4, 4) = "S__"

        Grid.TextMatrix(5, 5) = "Student Name (Reg.No)"
        Grid.TextMatrix(2, 5) = 2500
        Grid.TextMatrix(4, 5) = "S__"

        Grid.TextMatrix(5, 6) = "Course-Part"
        Grid.TextMatrix(2, 6) = 1500
        Grid.TextMatrix(4, 6) = "S__"

        Grid.TextMatrix(5, 7) = "Part"
        Grid.TextMatrix(2, 7) = 0
        Grid.TextMatrix(4, 7) = "S__"


        ' Start rows of the current day block and course block; both begin at the first data row,
        ' row 6.
        SRow_FullDay = Grid.Rows
        SRow_HalfDayOne = Grid.Rows
        SRow_HalfDayTwo = Grid.Rows
        SRow_PartOneTotal = Grid.Rows

        LTS1 = ""
        LTS2 = ""
        Do While dtRd.Read = True
            '*******************************
            'FOR COURSE-PART HEAD.
            '*******************************
            If Trim(LTS1) <> "" And (Trim(LTS1) <> (Trim(dtRd.GetString(6)) & "-" & Trim(dtRd.GetByte(7)))) Then

                ' Course-part change: a blank row is appended after the last data row and filled
                ' with the course total, and the next course block starts after it. Example: rows
                ' 6 and 7 are course A and the next voucher is course B, so row 8 becomes the
                ' total of rows 6 to 7 and the next block starts at row 9.
                SRow_PartOneTotal = Grid.Rows - 1
                Grid.Rows = Grid.Rows + 1
                CalculateSubTotalOfCourse(SRow_HalfDayTwo, SRow_PartOneTotal)
                SRow_HalfDayTwo = SRow_PartOneTotal + 2
            End If
            '*******************************
            'FOR DATE WISE SUBTOTAL.
            '*******************************
            If Trim(LTS2) <> "" And (Trim(LTS2) <> Trim(Format(dtRd.GetDateTime(4), "dd-MMM-yyyy"))) Then


                ' Date change, checked after the course break so a course total comes before the
                ' day total: a day total row is appended, covering all rows since the day began.
                SRow_HalfDayOne = Grid.Rows - 1
                Grid.Rows = Grid.Rows + 1
                CalculateSubTotal(SRow_FullDay, SRow_HalfDayOne)
                SRow_FullDay = SRow_HalfDayOne + 2

            End If
            Grid.Rows = Grid.Rows + 1
            'GRID MATRIX DATA ENTRY.....................................
            Grid.TextMatrix(Grid.Rows - 1, 0) = "(" & Trim(Str(dtRd.GetInt16(0))) & ")" & CStr(dtRd.GetInt64(1)) & IIf(chkUserID.Checked = True, " [" & Trim(dtRd.GetString(9)) & "]", "")
            Grid.TextMatrix(Grid.Rows - 1, 1) = CStr(dtRd.GetInt64(2))
            Grid.TextMatrix(Grid.Rows - 1, 2) = CStr(dtRd.GetByte(3))
            Grid.TextMatrix(Grid.Rows - 1, 3) = Format(dtRd.GetDateTime(4), "dd-MMM-yyyy")
            Grid.TextMatrix(Grid.Rows - 1, 4) = Trim(dtRd.GetString(8))
            Grid.TextMatrix(Grid.Rows - 1, 5) = Trim(GetStudentNameToReg(dtRd.GetInt64(5))) & " (" & Trim(CStr(dtRd.GetInt64(5))) & ")"
            '**********************************
            '*******Add EnrollmentType [R]egular/[P]rivate
            '**********************************
            Grid.TextMatrix(Grid.Rows - 1, 6) = (Trim(dtRd.GetString(6)) & "-" & Trim(CStr(dtRd.GetByte(7))) & " [" & Trim(getEnrollmentTypeOfStudent(dtRd.GetInt64(5))).Substring(0, 1) & "]")
            '*************************************
            Grid.TextMatrix(Grid.Rows - 1, 7) = CStr(dtRd.GetByte(7))
            '*************************************
            LTS1 = Trim(dtRd.GetString(6)) & "-" & Trim(CStr(dtRd.GetByte(7)))
            ' LTS1 and LTS2 keep this voucher's course-part and date for the next break test.
            LTS2 = Format(dtRd.GetDateTime(4), "dd-MMM-yyyy")

            '***********
            iCCC = 8
            ' Fills the fee columns left to right. Heads of type "C" are stored as negative
            ' values. Each "__TOT__" column receives its group's running sum and then resets it,
            ' and the last column gets the sum of all group totals. Example: A=100, B=50 and C=20
            ' of type C give 100, 50, 150, -20, -20 and 130.
            lTotal = 0
            lRowTotal = 0
            Do While iCCC < Grid.Cols - 1
                If Grid.TextMatrix(0, iCCC) <> "__TOT__" Then
                    dTemp = GetFeeHeadValue(CByte(Grid.TextMatrix(Grid.Rows - 1, 2)), CLng(Grid.TextMatrix(Grid.Rows - 1, 1)), Grid.TextMatrix(0, iCCC))
                    If Trim(GetFH_TypeToFH_Code(Grid.TextMatrix(0, iCCC))) = "C" Then dTemp = -1 * dTemp
                    Grid.TextMatrix(Grid.Rows - 1, iCCC) = FormatNum(dTemp, 2)
                    lRowTotal = lRowTotal + dTemp
                Else
                    Grid.TextMatrix(Grid.Rows - 1, iCCC) = FormatNum(lRowTotal, 2)
                    lTotal = lTotal + lRowTotal
                    lRowTotal = 0
                End If
                iCCC = iCCC + 1
            Loop
            Grid.TextMatrix(Grid.Rows - 1, iCCC) = FormatNum(lTotal, 2)
            '***********

        Loop
        ' After the last voucher, the pending course total and then the day total are appended,
        ' just as on a break.
        If Grid.Rows <= 6 Then
            dtTo.Focus()
        Else
            SRow_PartOneTotal = Grid.Rows - 1
            Grid.Rows = Grid.Rows + 1
            CalculateSubTotalOfCourse(SRow_HalfDayTwo, SRow_PartOneTotal)
            SRow_HalfDayTwo = SRow_PartOneTotal + 2

            SRow_HalfDayOne = Grid.Rows - 1

            Grid.Rows = Grid.Rows + 1

            CalculateSubTotal(SRow_FullDay, SRow_HalfDayOne)
            SRow_FullDay = SRow_HalfDayOne + 1
        End If


        cmd = Nothing
        dtRd = Nothing
        Finally
            cnTemp.Close()
        End Try

    End Sub

    ''' <summary>
    ''' For each subtotal column that is not a text column, writes into the last row the sum of rows
    ''' 6 up to the row before it, reading the formatted values back with DeformatNum.
    ''' </summary>
    Private Sub CalculateColumnTotal()
        Dim dTotal As Double
        Dim icount, ii As Integer
        dTotal = 0
        icount = 8
        Do While icount < Grid.Cols
            If Trim(Grid.TextMatrix(1, icount)) = "Y" And Mid(Grid.TextMatrix(4, icount), 1, 1) <> "S" Then
                dTotal = 0
                ii = 6
                Do While ii < Grid.Rows - 1
                    dTotal = dTotal + DeformatNum(Grid.TextMatrix(ii, icount))
                    ii = ii + 1
                Loop
                Grid.TextMatrix(Grid.Rows - 1, icount) = FormatNum(dTotal, 2)
            End If
            icount = icount + 1

        Loop

    End Sub

    ''' <summary>
    ''' Writes a day total into row Trow + 1, which the caller has just added. For each subtotal
    ''' column it sums rows FRow to Trow, leaving out rows flagged "C" and earlier total rows, so a
    ''' course total inside the day is not counted twice. Example: data in rows 6, 7 and 9 with a
    ''' course total in row 8 gives a day total in row 10 over rows 6, 7 and 9.
    ''' </summary>
    Private Sub CalculateSubTotal(ByVal FRow As Long, ByVal Trow As Long)
        Dim dTotal As Double
        Dim iCount, ii As Integer
        dTotal = 0
        iCount = 8
        Do While iCount < Grid.Cols
            If Trim(Grid.TextMatrix(1, iCount)) = "Y" And Mid(Grid.TextMatrix(4, iCount), 1, 1) <> "S" Then
                dTotal = 0
                ii = FRow
                Do While ii <= Trow
                    If Trim(Grid.TextMatrix(ii, 4)) <> "C" And Trim(Grid.TextMatrix(ii, 1)) <> "TOTTYPE" Then dTotal = dTotal + MSNum(Grid.TextMatrix(ii, iCount))
                    ii = ii + 1
                Loop
                ' Column 1 marks the row as TOTTYPE, which printing and export use for bold
                ' formatting and for the subtotal-only filter.
                Grid.TextMatrix(Trow + 1, 1) = "TOTTYPE"
                Grid.TextMatrix(Trow + 1, 5) = "Total of a day:->"
                Grid.TextMatrix(Trow + 1, iCount) = MFNum(dTotal)

            End If
            iCount = iCount + 1

        Loop
    End Sub

    '**********************************
    ' for sub total of course...
    '**********************************
    Private Sub CalculateSubTotalOfCourse(ByVal FRow As Long, ByVal Trow As Long)
        Dim dTotal As Double
        Dim iCount, ii As Integer
        dTotal = 0
        iCount = 8
        Do While iCount < Grid.Cols
            If Trim(Grid.TextMatrix(1, iCount)) = "Y" And Mid(Grid.TextMatrix(4, iCount), 1, 1) <> "S" Then
                dTotal = 0
                ii = FRow
                Do While ii <= Trow
                    If Trim(Grid.TextMatrix(ii, 4)) <> "C" And Trim(Grid.TextMatrix(ii, 1)) <> "TOTTYPE" Then dTotal = dTotal + MSNum(Grid.TextMatrix(ii, iCount))
                    ii = ii + 1
                Loop
                Grid.TextMatrix(Trow + 1, 1) = "TOTTYPE"
                Grid.TextMatrix(Trow + 1, 5) = "Course Total :->"
                Grid.TextMatrix(Trow + 1, iCount) = MFNum(dTotal)

            End If
            iCount = iCount + 1

        Loop
    End Sub

    ''' <summary>
    ''' Prepares a run rather than printing: it resets the header flags and section so PD_PrintPage
    ''' starts a new report, and loads the width ratio and normal font from the print setup, falling
    ''' back to Verdana when no face is stored. The print handlers call it after SetGrid and before
    ''' opening the dialog.
    ''' </summary>
    Private Sub PrintReport()
        '---------------------------------------------------
        'CHECK THE PERMISSION.
        '---------------------------------------------------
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
        If Trim(NormalFontFace) = "" Then
            NormalFontFace = "Verdana"
        End If

        LeftAline.Alignment = StringAlignment.Near
        CenterAline.Alignment = StringAlignment.Center
        RightAline.Alignment = StringAlignment.Far
    End Sub

    ''' <summary>
    ''' Opens the general report setup for the same setup key that PrintReport and PD_PrintPage read
    ''' from.
    ''' </summary>
    Private Sub cmdSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        Dim objPageFrm As New frmReportSetupDialog
        objPageFrm.strSource = strPrintSetupSource
        objPageFrm.ShowDialog()
        objPageFrm = Nothing
    End Sub

    ''' <summary>
    ''' Opens the page setup for PD under this report's setup key.
    ''' </summary>
    Private Sub cmdPageSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPageSetting.Click
        Dim Prntobj As New IntactPrinterSetup(strPrintSetupSource, PD)
        Prntobj.ShowPageSetupDialog()
    End Sub

    ''' <summary>
    ''' Preview path: validates the range, rebuilds the grid, prepares the print state and opens the
    ''' preview on PD, which drives PD_PrintPage; the lock-date check for this path happens inside
    ''' PD_PrintPage.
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

        byteV_Type = GetVoucherTypeCodeToName(cmbVoucher.Text)
        FinYearCode = GetFinYearByDate(dtFrom.Value)
        ShowWaitWindow()
        SetGrid()
        HideWaitWindow()
        If Grid.Rows <= 6 Then
            MsgBox("No any fee is received within selected date range.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Exit Sub
        End If
        PrintReport()
        Dim Obj As New IntactPrinterSetup(strPrintSetupSource, PD)
        Obj.ShowPrintPreviewDialog()
    End Sub

    ''' <summary>
    ''' Same as the preview path but without the wait window, opening the print dialog instead.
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

        byteV_Type = GetVoucherTypeCodeToName(cmbVoucher.Text)
        FinYearCode = GetFinYearByDate(dtFrom.Value)
        SetGrid()
        If Grid.Rows <= 6 Then
            MsgBox("No any fee is received within selected date range.", MsgBoxStyle.Critical)
            dtTo.Focus()
            Exit Sub
        End If
        PrintReport()
        Dim Obj As New IntactPrinterSetup(strPrintSetupSource, PD)
        Obj.ShowPrintDialog()
    End Sub

    ''' <summary>
    ''' Opens this register's own extra setup for the same setup key.
    ''' </summary>
    Private Sub lnkExtSetting_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkExtSetting.LinkClicked
        Dim objPageFrm As New frmDetailFeeRegisterSetup
        objPageFrm.strSource = strPrintSetupSource
        objPageFrm.ShowDialog()
        objPageFrm = Nothing
    End Sub

End Class
