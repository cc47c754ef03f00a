' Shows and prints a day-by-day ledger for one ledger ID over a date range inside one financial
' year, optionally followed by a year summary of income and expense by head. The preview and print
' buttons validate the inputs and fill Grid through SetGrid, plus Grid2 through SetGrid2 when the
' summary is ticked. They then call PrintReport to reset the paging state and pass PD to a preview
' or print dialog. PD raises PrintPage once per page, and PrintOnePage keeps its position in form
' fields (RepSection, iRR, YCo_ordinate and the header flags), so each call continues where the
' previous page stopped. Grid rows 0 to 5 hold column metadata: row 2 is a print width (0 hides
' the column), row 4 is a type whose first letter picks the alignment, and column 0 of each data
' row tags the row kind.
Imports System.Data.OleDb
Partial Public Class frmShowLedgers
    ''' <summary>
    ''' Perm.Print must equal "Y" in PrintReport and at the start of every section-1 page, or
    ''' nothing is printed.
    ''' </summary>
    Private Perm As New DatabaseLibrary.PermissionOnCCC(1015)
    Private FinYearCode As Integer
    Private dtFromDate As Date, dtToDate As Date
    Private byteV_Type As Byte
    Private prnObj As New CommonLibrary.PrintReport         ' classname or interface name
    ''' <summary>
    ''' Counts printed pages for the current run. It is set to 1 by the section-1 report header and
    ''' raised at every page break; page-range decisions use pagenum instead.
    ''' </summary>
    Private Page As Long
    Private MyFont As Drawing.Font
    Private MyTempFont As Drawing.Font
    ''' <summary>
    ''' These two flags control what PrintOnePage draws. The report header runs once per section and
    ''' sets fonts, the start position and the table's right edge. The page header draws the titles
    ''' and the caption box at the top of a page. PrintReport and each section change set both flags
    ''' True; the breaks inside a section set only IsPageHeader.
    ''' </summary>
    Private IsReportHeader As Boolean
    Private IsPageHeader As Boolean
    Private IsReportFooter As Boolean
    Private IsPageFooter As Boolean
    Private LinePerPage As Single
    ''' <summary>
    ''' Current vertical print position. It is reset to the top margin at every page break and is
    ''' otherwise advanced by font heights or copied from prnObj.CurLine.
    ''' </summary>
    Private YCo_ordinate As Single
    ''' <summary>
    ''' LeftMarg is the table's left edge. Section 2 moves it 200 to the right, and it stays there
    ''' until the next section-1 report header reads MarginBounds.Left again.
    ''' </summary>
    Private LeftMarg As Single, RightMarg As Single
    ''' <summary>
    ''' Compared with the bottom margin after every body row to decide whether to break the page.
    ''' </summary>
    Private HeightOfNextLine As Single      ' height of the line for printing
    Private LeftAline As New System.Drawing.StringFormat
    Private CenterAline As New System.Drawing.StringFormat
    Private RightAline As New System.Drawing.StringFormat
    ''' <summary>
    ''' Names the part of the report that the next PrintPage call continues: 1 is the daily table
    ''' and 2 the year summary. A finished run leaves it at 1.
    ''' </summary>
    Private RepSection As Byte
    Private strCond As String
    Private strFixCond As String
    ''' <summary>
    ''' Holds prnObj.LeftAline or prnObj.RightAline, chosen per column from the first character of
    ''' row 4 of the grid.
    ''' </summary>
    Private AligmentPara As Byte
    ''' <summary>
    ''' Divisor that turns the widths stored in row 2 of the grids into print widths, read in
    ''' PrintReport. With a ratio of 15, the 3000-wide Transaction Head column prints 200 wide.
    ''' </summary>
    Private PrnPixelRatioX As Byte
    ''' <summary>
    ''' Body font size in pixels. Title lines use this size plus 2, 4 or 8.
    ''' </summary>
    Private NormalFontSize As Integer
    Private strPayRuleId As String
    ''' <summary>
    ''' VLine_Y1 is the top of the current row's vertical cell lines and VLine_Y2 is their bottom.
    ''' Each row copies Y2 into Y1, so the lines of consecutive rows join up.
    ''' </summary>
    Private VLine_Y1 As Single, VLine_Y2 As Single
    ''' <summary>
    ''' VLine_X walks across the column separators of one row. VLine_XL is the table's fixed right
    ''' edge, computed once per section from the visible column widths.
    ''' </summary>
    Private VLine_X As Single, VLine_XL As Single
    ''' <summary>
    ''' Row and column cursors into Grid or Grid2. iRR survives between PrintPage calls, so the next
    ''' page resumes at the first unprinted row.
    ''' </summary>
    Private iRR As Integer, iCC As Integer
    Private cmd1 As OleDbCommand
    Private dtRd1 As OleDbDataReader
    ''' <summary>
    ''' Physical page number used for page ranges. PD_BeginPrint resets it, and it is raised only
    ''' when a real print, not a preview, breaks a page.
    ''' </summary>
    Private pagenum As Int16
    ''' <summary>
    ''' True while the preview dialog drives PD. It turns off both the skipping of pages before
    ''' FromPage and the stop at ToPage.
    ''' </summary>
    Private isPrintPreview As Boolean
    ''' <summary>
    ''' Fills the ledger list from P_Ledgers and sets both date pickers to the current date. Both
    ''' grids are hidden because they serve only as data stores for printing.
    ''' </summary>
    Private Sub frmShowLedgers_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Cmd As OleDbCommand
        Dim dtRd As OleDbDataReader
        Dim Cn As Object = New OleDbConnection

        Cn.ConnectionString = ConString
        Cn.Open()
        Me.MdiParent = MDIParent1
        dtFromDate = G__CUR_DATE
        dtToDate = G__CUR_DATE
        byteV_Type = 201

        Cmd = New OleDbCommand("Select LedgerID From P_Ledgers", Cn)
        dtRd = Cmd.ExecuteReader
        cmbLedgerID.Items.Clear()
        ' Each ledger ID is trimmed before it is added, so the IDs later passed to the queries and
        ' lookups carry no padding.
        Do While dtRd.Read = True
            cmbLedgerID.Items.Add(Trim(dtRd.GetString(0)))
        Loop
        Cmd = Nothing : dtRd = Nothing
        dtFrom.Value = dtFromDate
        dtTo.Value = dtToDate
        cmbLedgerID.Focus()
        Grid.Visible = False
        Grid2.Visible = False
        Cn.Close()
    End Sub
    Private Sub frmShowLedgers_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim ch As Short
        ch = Asc(e.KeyChar)
        ' Asc of the typed character is compared with Keys.Escape (27) and Keys.Enter (13), which
        ' match the Escape and carriage-return character codes.
        If ch = Keys.Escape Then
            ExitPoint()

        ElseIf ch = Keys.Enter Then
            ' Turns Enter into Tab so the user can move through the fields with the Enter key.
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(ch)

        ' Only a NUL character is swallowed; every other key, Enter included, still reaches the
        ' control.
        If ch = 0 Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Shows the chosen ledger's description with its account number in brackets. The same text is
    ''' printed as a title line in both report sections.
    ''' </summary>
    Private Sub cmbLedgerID_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLedgerID.SelectedValueChanged
        txtLedgerDesc.Text = Trim(GetLedgerDescToID(cmbLedgerID.Text)) & " (" & Trim(GetLedgerAccountNo(cmbLedgerID.Text)) & ")"
    End Sub
    Private Sub ExitPoint()
        Me.Close()
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub
    ''' <summary>
    ''' Runs once per job before the first page, so the page counter starts at 1 for every print and
    ''' every preview.
    ''' </summary>
    Private Sub PD_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PD.BeginPrint
        pagenum = 1
    End Sub
    ''' <summary>
    ''' Called by PD for each sheet. Trace with FromPage 3 on a real print: the loop lays out page 1
    ''' invisibly and its break raises pagenum to 2. It then lays out page 2, raising pagenum to 3.
    ''' The loop ends, and page 3 is drawn onto this sheet.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        ' With a chosen page range, the pages before FromPage are laid out under an empty clip, so
        ' nothing of them is drawn and the job holds pages FromPage to ToPage.
        Do While Not isPrintPreview AndAlso PD.PrinterSettings.PrintRange = Printing.PrintRange.SomePages AndAlso pagenum < PD.PrinterSettings.FromPage
            e.Graphics.SetClip(Rectangle.Empty)
            PrintOnePage(sender, e)
            e.Graphics.ResetClip()
            ' If the report runs out before FromPage, the job ends without anything being drawn.
            If Not e.HasMorePages Then Exit Sub
            ' Cleared so the next hidden page starts from a known value; PrintOnePage sets it True
            ' only at a page break.
            e.HasMorePages = False
        Loop
        PrintOnePage(sender, e)
    End Sub
    ''' <summary>
    ''' Returns with e.HasMorePages True after a page break. When the report ends it leaves the flag
    ''' False, so PD stops.
    ''' </summary>
    Private Sub PrintOnePage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Each call lays out one page and resumes from the form fields. RepSection 1
        ' prints the day-by-day table from Grid and RepSection 2 the financial-year summary from
        ' Grid2. Section 1 can fall straight into section 2 on the same page.
        If RepSection = 1 Then
            ' Without print permission the page stays empty and HasMorePages stays False, so the
            ' job ends after one blank page.
            If Perm.Print <> "Y" Then MsgBox("You are not authorised to print(show) ledger.", MsgBoxStyle.Information) : Exit Sub
            ' Section-1 report header. It runs once per print run, not once per page.
            If IsReportHeader = True Then
                MyFont = Nothing
                MyFont = New Drawing.Font("Verdana", NormalFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
                HeightOfNextLine = MyFont.GetHeight(e.Graphics) ' determines the appropriate gap between lines for the printer.
                YCo_ordinate = e.MarginBounds.Top ' starting point for the first printing
                LeftMarg = e.MarginBounds.Left  ' the start of the line
                Page = 1
                ' Body printing starts at the first row below the fixed rows. Columns are scanned
                ' from FixedCols - 1, and any column whose width is 0 is skipped.
                iRR = Grid.FixedRows
                iCC = Grid.FixedCols - 1

                ' Right edge of the table: each column with a width in row 2 adds width /
                ' PrnPixelRatioX plus a gap of 5. SetGrid's widths sum to 16500 over seven visible
                ' columns, so a ratio of 15 gives LeftMarg + 1100 + 35 + 3 = LeftMarg + 1138.
                VLine_XL = LeftMarg
                While iCC < Grid.Cols
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then VLine_XL = VLine_XL + Val(Trim(Grid.TextMatrix(2, iCC))) / PrnPixelRatioX + 5
                    iCC = iCC + 1
                End While
                VLine_XL = VLine_XL + 3
                IsReportHeader = False
            End If
            ' Page header: session and ledger title lines, the company line, then the boxed column
            ' captions. It runs on the first page and after each break.
            If IsPageHeader = True Then
                MyTempFont = Nothing
                MyTempFont = New Drawing.Font("Verdana", NormalFontSize + 8, FontStyle.Bold, GraphicsUnit.Pixel)
                e.Graphics.DrawString("Session:" & G__CUR_FINYEARDESC, MyTempFont, System.Drawing.Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
                e.Graphics.DrawString(Trim(txtLedgerDesc.Text), MyTempFont, System.Drawing.Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                MyTempFont = Nothing
                MyTempFont = New Drawing.Font("Verdana", NormalFontSize + 4, FontStyle.Bold, GraphicsUnit.Pixel)
                e.Graphics.DrawString(Trim(G__COMPANYNAME) & ", " & Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyTempFont, System.Drawing.Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                MyTempFont = Nothing
                MyTempFont = New Drawing.Font("Verdana", NormalFontSize + 2, FontStyle.Bold, GraphicsUnit.Pixel)

                ' Remembers the top rule of the caption box so that its vertical lines start
                ' there.
                VLine_Y1 = YCo_ordinate
                e.Graphics.DrawLine(System.Drawing.Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)      ' Top section line
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
                prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)
                iCC = Grid.FixedCols - 1

                While iCC < Grid.Cols
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        ' A column whose row-4 type starts with S prints left-aligned; any other
                        ' type prints right-aligned.
                        If Mid(Grid.TextMatrix(4, iCC), 1, 1) = "S" Then
                            AligmentPara = prnObj.LeftAline        'LEFTPARA
                        Else
                            AligmentPara = prnObj.RightAline        'RIGHTPARA
                        End If
                        ' Captions come from row FixedRows - 1. Each field gets its scaled width
                        ' and a gap of 5, matching the widths summed into VLine_XL.
                        prnObj.PrintField(e, Trim(Grid.TextMatrix(Grid.FixedRows - 1, iCC)), Val(Trim(Grid.TextMatrix(2, iCC))) / PrnPixelRatioX, 5, AligmentPara, MyTempFont, Brushes.Black)
                    End If
                    iCC = iCC + 1
                End While
                ' prnObj.CurLine after NewLine(20) is taken as the bottom of the caption row.
                prnObj.NewLine(20)

                iCC = Grid.FixedCols - 1
                VLine_X = LeftMarg
                VLine_Y2 = prnObj.CurLine
                e.Graphics.DrawLine(System.Drawing.Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)
                ' Separators follow every visible column except the last, because the loop stops
                ' at Cols - 1. Each sits 3 right of the running width, and the right edge is drawn
                ' separately at VLine_XL so it meets the horizontal rules.
                While iCC < Grid.Cols - 1
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        VLine_X = VLine_X + Val(Trim(Grid.TextMatrix(2, iCC))) / PrnPixelRatioX + 5                   ' the gap between straights of cells
                        e.Graphics.DrawLine(System.Drawing.Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)  ' The cell sepration Line Y
                    End If
                    iCC = iCC + 1
                End While
                e.Graphics.DrawLine(System.Drawing.Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)        ' last line in Y direction
                VLine_Y1 = VLine_Y2
                YCo_ordinate = prnObj.CurLine
                e.Graphics.DrawLine(System.Drawing.Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)      ' bottom single line
                ' A second rule 2 below the first gives the caption box a double bottom line.
                e.Graphics.DrawLine(System.Drawing.Pens.Black, LeftMarg, YCo_ordinate + 2, VLine_XL, YCo_ordinate + 2)      ' bottom single line
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                IsPageHeader = False
            End If
            ' Body rows of section 1, continuing from iRR after a page break.
            prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)
            While iRR < Grid.Rows
                ' With Show All off, a date with no entries is dropped. SetGrid places SubTitle
                ' directly before SubFooter only when no transfer or transaction row was added for
                ' that day, so both rows are skipped together. A SubTitle is always followed by
                ' its SubFooter, so iRR + 1 stays inside the grid.
                If chkShowAll.Checked = False AndAlso Trim(Grid.TextMatrix(iRR, 0)) = "SubTitle" AndAlso Trim(Grid.TextMatrix(iRR + 1, 0)) = "SubFooter" Then
                    iRR = iRR + 2
                Else
                    iCC = Grid.FixedCols - 1
                    ' Total, day-opening, day-closing and month rows print in bold. The font is
                    ' rebuilt for every row.
                    If Trim(Grid.TextMatrix(iRR, 0)) = "TOTTYPE" Or Trim(Grid.TextMatrix(iRR, 0)) = "SubTitle" Or Trim(Grid.TextMatrix(iRR, 0)) = "SubFooter" Or Trim(Grid.TextMatrix(iRR, 0)) = "MonthFooter" Then
                        If MyFont IsNot Nothing Then MyFont.Dispose()
                        MyFont = Nothing
                        MyFont = New Drawing.Font("Verdana", NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)
                    Else
                        If MyFont IsNot Nothing Then MyFont.Dispose()
                        MyFont = Nothing
                        MyFont = New Drawing.Font("Verdana", NormalFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
                    End If
                    While iCC < Grid.Cols
                        If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                            If Mid(Grid.TextMatrix(4, iCC), 1, 1) = "S" Then
                                AligmentPara = prnObj.LeftAline 'LEFTPARA
                            Else
                                AligmentPara = prnObj.RightAline 'RIGHTPARA
                            End If
                            prnObj.PrintField(e, Trim(Grid.TextMatrix(iRR, iCC)), Val(Trim(Grid.TextMatrix(2, iCC))) / PrnPixelRatioX, 5, AligmentPara, MyFont, Brushes.Black)       'SR.NO
                        End If
                        iCC = iCC + 1
                    End While
                    prnObj.NewLine(20)

                    iCC = Grid.FixedCols - 1
                    VLine_X = LeftMarg
                    ' The row's lines end 10 above prnObj.CurLine. Through VLine_Y1, that point
                    ' becomes the top of the next row's lines.
                    VLine_Y2 = prnObj.CurLine - 10
                    ' MonthFooter rows get no vertical lines. SubTitle and SubFooter rows keep
                    ' only the outer left and right edges, so their labels run across the inner
                    ' columns.
                    If Trim(Grid.TextMatrix(iRR, 0)) <> "MonthFooter" Then
                        e.Graphics.DrawLine(System.Drawing.Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)        ' first Line
                        While iCC < Grid.Cols - 1
                            If Val(Grid.TextMatrix(2, iCC)) > 0 Then     'PSal.Format shd not be >0
                                VLine_X = VLine_X + Val(Trim(Grid.TextMatrix(2, iCC))) / PrnPixelRatioX + 5                   ' the gap between straights of cells
                                If (Not (Trim(Grid.TextMatrix(iRR, 0)) = "SubTitle" Or Trim(Grid.TextMatrix(iRR, 0)) = "SubFooter")) Then e.Graphics.DrawLine(System.Drawing.Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)  ' The cell sepration Line Y
                            End If
                            iCC = iCC + 1
                        End While
                        e.Graphics.DrawLine(System.Drawing.Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)    ' last Line
                    End If
                    VLine_Y1 = VLine_Y2
                    YCo_ordinate = prnObj.CurLine
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, LeftMarg, YCo_ordinate - 10, VLine_XL, YCo_ordinate - 10)    ' bottom single line
                    ' A SubFooter gets a second rule 2 above the first, double-underlining the
                    ' day's closing balance.
                    If Trim(Grid.TextMatrix(iRR, 0)) = "SubFooter" Then
                        e.Graphics.DrawLine(System.Drawing.Pens.Black, LeftMarg, YCo_ordinate - 12, VLine_XL, YCo_ordinate - 12)    ' bottom single line
                    End If
                    YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                    YCo_ordinate = prnObj.CurLine
                    ' Page-break test: the next line must fit above the bottom margin. A preview
                    ' always continues, while a real print stops once pagenum reaches ToPage of a
                    ' chosen range. For example, with pages 1 to 2 the first break sees 1 < 2,
                    ' asks for another page and sets pagenum to 2. The next break sees 2 < 2 as
                    ' False and ends the job.
                    If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                        IsPageHeader = True
                        If isPrintPreview = True Then
                            e.HasMorePages = True
                        Else
                            e.HasMorePages = (e.PageSettings.PrinterSettings.PrintRange <> Printing.PrintRange.SomePages) Or (pagenum < e.PageSettings.PrinterSettings.ToPage)
                            pagenum = pagenum + 1
                        End If
                        YCo_ordinate = e.MarginBounds.Top
                        ' Steps past the row just printed, so the next page starts with the
                        ' following row.
                        iRR = iRR + 1
                        Page = Page + 1
                        Exit Sub
                    End If
                    iRR = iRR + 1
                End If
            End While


            ' Section 1 is finished. Both header flags are raised again so that section 2 draws
            ' its own headers, starting at the current line unless a new page is requested.
            MyTempFont = Nothing
            MyTempFont = New Drawing.Font("Verdana", NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)
            MyTempFont = Nothing
            YCo_ordinate = prnObj.CurLine
            IsReportHeader = True : IsPageHeader = True
            RepSection = 2
            ' With both Next Page and the year summary ticked, the summary starts on a fresh page.
            ' The break works like the one above, and the next call goes straight into section 2.
            If chkNextPage.Checked = True AndAlso chkFinYearSummary.Checked = True Then
                IsPageHeader = True
                If isPrintPreview = True Then
                    e.HasMorePages = True
                Else
                    e.HasMorePages = (e.PageSettings.PrinterSettings.PrintRange <> Printing.PrintRange.SomePages) Or (pagenum < e.PageSettings.PrinterSettings.ToPage)
                    pagenum = pagenum + 1
                End If
                YCo_ordinate = e.MarginBounds.Top
                Page = Page + 1
                Exit Sub
            End If
        End If

        ' Section 2 prints only when the year summary is ticked; otherwise the run ends here.
        If RepSection = 2 Then
            If chkFinYearSummary.Checked = True Then


                ' Section-2 report header. The titles are centred in a fixed box 800 wide rather
                ' than the margin width. After them come the four balance lines taken from the
                ' labels that SetGrid2 filled.
                If IsReportHeader = True Then
                    MyFont = Nothing
                    MyFont = New Drawing.Font("Verdana", NormalFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
                    HeightOfNextLine = MyFont.GetHeight(e.Graphics) ' determines the appropriate gap between lines for the printer.

                    MyTempFont = Nothing
                    MyTempFont = New Drawing.Font("Verdana", NormalFontSize + 4, FontStyle.Bold, GraphicsUnit.Pixel)
                    e.Graphics.DrawString("Income/Expanse Details of Session:" & G__CUR_FINYEARDESC, MyTempFont, System.Drawing.Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 800, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                    YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
                    e.Graphics.DrawString(Trim(txtLedgerDesc.Text), MyTempFont, System.Drawing.Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 800, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                    YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)


                    MyTempFont = Nothing
                    MyTempFont = New Drawing.Font("Verdana", NormalFontSize + 2, FontStyle.Bold, GraphicsUnit.Pixel)
                    e.Graphics.DrawString(Trim(G__COMPANYNAME), MyTempFont, System.Drawing.Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 800, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                    YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                    ' Adds a blank line between the company name and the balance lines.
                    YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
                    ' Indents the balance lines and the summary table by 200. The shift holds for
                    ' every later page of section 2.
                    LeftMarg = LeftMarg + 200

                    ' Each label sits in a 300-wide box at LeftMarg, and its value is
                    ' right-aligned in a 200-wide box starting at LeftMarg + 100. The values
                    ' therefore end at LeftMarg + 300, level with the label boxes.
                    e.Graphics.DrawString("Opening Ballance     :", MyTempFont, System.Drawing.Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 300, MyTempFont.GetHeight(e.Graphics)), LeftAline)
                    e.Graphics.DrawString(Trim(lblOpBal.Text), MyTempFont, System.Drawing.Brushes.Black, New RectangleF(LeftMarg + 100, YCo_ordinate, 200, MyTempFont.GetHeight(e.Graphics)), RightAline)
                    YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                    e.Graphics.DrawString("Total Income (+)     :", MyTempFont, System.Drawing.Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 300, MyTempFont.GetHeight(e.Graphics)), LeftAline)
                    e.Graphics.DrawString(Trim(lblTotIncome.Text), MyTempFont, System.Drawing.Brushes.Black, New RectangleF(LeftMarg + 100, YCo_ordinate, 200, MyTempFont.GetHeight(e.Graphics)), RightAline)
                    YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                    e.Graphics.DrawString("Total Expense (-)     :", MyTempFont, System.Drawing.Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 300, MyTempFont.GetHeight(e.Graphics)), LeftAline)
                    e.Graphics.DrawString(Trim(lblTotExpense.Text), MyTempFont, System.Drawing.Brushes.Black, New RectangleF(LeftMarg + 100, YCo_ordinate, 200, MyTempFont.GetHeight(e.Graphics)), RightAline)
                    YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                    e.Graphics.DrawString("Closing Ballance       :", MyTempFont, System.Drawing.Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 300, MyTempFont.GetHeight(e.Graphics)), LeftAline)
                    e.Graphics.DrawString(Trim(lblCloseBal.Text), MyTempFont, System.Drawing.Brushes.Black, New RectangleF(LeftMarg + 100, YCo_ordinate, 200, MyTempFont.GetHeight(e.Graphics)), RightAline)
                    YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
                    YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                    ' The summary table starts at Grid2's first data row and gets its own right
                    ' edge from Grid2's widths. Widths of 3000, 2000 and 2000 at a ratio of 15
                    ' give LeftMarg + 466.7 + 15 + 3.
                    iRR = Grid2.FixedRows
                    iCC = Grid2.FixedCols - 1

                    VLine_XL = LeftMarg
                    While iCC < Grid2.Cols
                        If Val(Grid2.TextMatrix(2, iCC)) > 0 Then VLine_XL = VLine_XL + Val(Trim(Grid2.TextMatrix(2, iCC))) / PrnPixelRatioX + 5
                        iCC = iCC + 1
                    End While
                    VLine_XL = VLine_XL + 3
                    IsReportHeader = False
                End If

                ' With Details off, only the title and balance lines print and the head-wise table
                ' is left out.
                If chkDetails.Checked = True Then
                    ' The caption box repeats on every summary page, but the titles and balances
                    ' appear only on the first.
                    If IsPageHeader = True Then
                        MyTempFont = Nothing
                        MyTempFont = New Drawing.Font("Verdana", NormalFontSize + 2, FontStyle.Bold, GraphicsUnit.Pixel)

                        VLine_Y1 = YCo_ordinate
                        e.Graphics.DrawLine(System.Drawing.Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)      ' Top section line
                        YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
                        prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)
                        iCC = Grid2.FixedCols - 1

                        While iCC < Grid2.Cols
                            If Val(Grid2.TextMatrix(2, iCC)) > 0 Then
                                If Mid(Grid2.TextMatrix(4, iCC), 1, 1) = "S" Then
                                    AligmentPara = prnObj.LeftAline        'LEFTPARA
                                Else
                                    AligmentPara = prnObj.RightAline        'RIGHTPARA
                                End If
                                prnObj.PrintField(e, Trim(Grid2.TextMatrix(Grid2.FixedRows - 1, iCC)), Val(Trim(Grid2.TextMatrix(2, iCC))) / PrnPixelRatioX, 5, AligmentPara, MyTempFont, Brushes.Black)
                            End If
                            iCC = iCC + 1
                        End While
                        prnObj.NewLine(20)

                        iCC = Grid2.FixedCols - 1
                        VLine_X = LeftMarg
                        VLine_Y2 = prnObj.CurLine
                        e.Graphics.DrawLine(System.Drawing.Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)
                        While iCC < Grid2.Cols - 1
                            If Val(Grid2.TextMatrix(2, iCC)) > 0 Then
                                VLine_X = VLine_X + Val(Trim(Grid2.TextMatrix(2, iCC))) / PrnPixelRatioX + 5                   ' the gap between straights of cells
                                e.Graphics.DrawLine(System.Drawing.Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)  ' The cell sepration Line Y
                            End If
                            iCC = iCC + 1
                        End While
                        e.Graphics.DrawLine(System.Drawing.Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)        ' last line in Y direction
                        VLine_Y1 = VLine_Y2
                        YCo_ordinate = prnObj.CurLine
                        e.Graphics.DrawLine(System.Drawing.Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)      ' bottom single line
                        e.Graphics.DrawLine(System.Drawing.Pens.Black, LeftMarg, YCo_ordinate + 2, VLine_XL, YCo_ordinate + 2)      ' bottom single line
                        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                        IsPageHeader = False
                    End If


                    ' Summary rows all use the regular font, since Grid2 rows carry no row kinds.
                    MyFont = Nothing
                    MyFont = New Drawing.Font("Verdana", NormalFontSize, FontStyle.Regular, GraphicsUnit.Pixel)

                    prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)
                    ' Each Grid2 row is one head with its year total under Income or Expense.
                    ' Lines and page breaks work as in section 1, without the row-kind rules.
                    While iRR < Grid2.Rows
                        iCC = Grid2.FixedCols - 1
                        While iCC < Grid2.Cols
                            If Val(Grid2.TextMatrix(2, iCC)) > 0 Then
                                If Mid(Grid2.TextMatrix(4, iCC), 1, 1) = "S" Then
                                    AligmentPara = prnObj.LeftAline 'LEFTPARA
                                Else
                                    AligmentPara = prnObj.RightAline 'RIGHTPARA
                                End If
                                prnObj.PrintField(e, Trim(Grid2.TextMatrix(iRR, iCC)), Val(Trim(Grid2.TextMatrix(2, iCC))) / PrnPixelRatioX, 5, AligmentPara, MyFont, Brushes.Black)       'SR.NO
                            End If
                            iCC = iCC + 1
                        End While
                        prnObj.NewLine(20)

                        iCC = Grid2.FixedCols - 1
                        VLine_X = LeftMarg
                        VLine_Y2 = prnObj.CurLine - 10
                        e.Graphics.DrawLine(System.Drawing.Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)        ' first Line
                        While iCC < Grid2.Cols - 1
                            If Val(Grid2.TextMatrix(2, iCC)) > 0 Then
                                VLine_X = VLine_X + Val(Trim(Grid2.TextMatrix(2, iCC))) / PrnPixelRatioX + 5                   ' the gap between straights of cells
                                e.Graphics.DrawLine(System.Drawing.Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)  ' The cell sepration Line Y
                            End If
                            iCC = iCC + 1
                        End While
                        e.Graphics.DrawLine(System.Drawing.Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)    ' last Line
                        VLine_Y1 = VLine_Y2
                        YCo_ordinate = prnObj.CurLine
                        e.Graphics.DrawLine(System.Drawing.Pens.Black, LeftMarg, YCo_ordinate - 10, VLine_XL, YCo_ordinate - 10)    ' bottom single line
                        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                        YCo_ordinate = prnObj.CurLine

                        ' Same fit test and ToPage rule as section 1. The next call resumes at iRR
                        ' inside section 2 and draws only the caption box before the rows.
                        If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                            IsPageHeader = True

                            If isPrintPreview = True Then
                                e.HasMorePages = True
                            Else
                                e.HasMorePages = (e.PageSettings.PrinterSettings.PrintRange <> Printing.PrintRange.SomePages) Or (pagenum < e.PageSettings.PrinterSettings.ToPage)
                                pagenum = pagenum + 1
                            End If

                            iRR = iRR + 1
                            YCo_ordinate = e.MarginBounds.Top
                            Page = Page + 1
                            Exit Sub
                        End If
                        iRR = iRR + 1
                    End While
                End If
            End If
            MyTempFont = Nothing
            MyTempFont = New Drawing.Font("Verdana", NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)
            MyTempFont = Nothing
            YCo_ordinate = prnObj.CurLine
            IsReportHeader = True : IsPageHeader = True
            RepSection = 3
        End If
        ' Reached once the report has been laid out to its end. The section and header flags are
        ' put back so the next preview or print starts at section 1, and HasMorePages stays False
        ' so PD ends the job.
        IsReportHeader = True : IsPageHeader = True
        RepSection = 1
    End Sub
    ''' <summary>
    ''' Rebuilds Grid as the day-by-day ledger of the chosen ledger from the From date to the To
    ''' date inclusive. Each day gets, in order: a SubTitle row with the opening balance; the
    ''' transfer rows; the transaction rows with running bank and locker balances; a TOTTYPE row if
    ''' any of those rows exist; a SubFooter row with the closing balance; and a MonthFooter row
    ''' after a month's last day.
    ''' </summary>
    Private Sub SetGrid()
        Dim Cn As New OleDbConnection
        Dim Cmd As OleDbCommand
        Dim dtRd As OleDbDataReader
        Dim a_BokClDate As Date, a_ClDate As Date
        Dim BankBall As Double, CashBall As Double, GtotInBank As Double, GtotInCash As Double, strTH_Desc As String
        Dim LoopStart As Long
        Dim TotFound As Boolean
        Dim i As Long
        Cn.ConnectionString = ConString
        Cn.Open()
        Try
        Grid.Clear()
        Grid.Cols = 11
        Grid.Rows = 6
        BankBall = 0 : CashBall = 0
        ' For each column, row 5 holds the caption, row 1 a Y/N flag, row 2 the print width and
        ' row 4 the type. Columns 0 to 3 have width 0, so they carry the row kind and keys but
        ' never print.
        Grid.TextMatrix(5, 0) = "TransType" : Grid.TextMatrix(1, 0) = "N" : Grid.TextMatrix(2, 0) = 0 : Grid.TextMatrix(4, 0) = "S__"
        Grid.TextMatrix(5, 1) = "LedgerID" : Grid.TextMatrix(1, 1) = "N" : Grid.TextMatrix(2, 1) = 0 : Grid.TextMatrix(4, 1) = "S__"
        Grid.TextMatrix(5, 2) = "Head_ID" : Grid.TextMatrix(1, 2) = "N" : Grid.TextMatrix(2, 2) = 0 : Grid.TextMatrix(4, 2) = "S__"
        Grid.TextMatrix(5, 3) = "TransDate" : Grid.TextMatrix(1, 3) = "N" : Grid.TextMatrix(2, 3) = 0 : Grid.TextMatrix(4, 3) = "S__"
        Grid.TextMatrix(5, 4) = "Transaction Head" : Grid.TextMatrix(1, 4) = "N" : Grid.TextMatrix(2, 4) = 3000 : Grid.TextMatrix(4, 4) = "S__"
        Grid.TextMatrix(5, 5) = "Income" : Grid.TextMatrix(1, 5) = "Y" : Grid.TextMatrix(2, 5) = 2000 : Grid.TextMatrix(4, 5) = "N__"
        Grid.TextMatrix(5, 6) = "Expense" : Grid.TextMatrix(1, 6) = "Y" : Grid.TextMatrix(2, 6) = 2000 : Grid.TextMatrix(4, 6) = "N__"
        Grid.TextMatrix(5, 7) = "In Bank" : Grid.TextMatrix(1, 7) = "N" : Grid.TextMatrix(2, 7) = 2000 : Grid.TextMatrix(4, 7) = "N__"
        Grid.TextMatrix(5, 8) = "In Locker" : Grid.TextMatrix(1, 8) = "N" : Grid.TextMatrix(2, 8) = 2000 : Grid.TextMatrix(4, 8) = "N__"
        Grid.TextMatrix(5, 9) = "Voucher Details" : Grid.TextMatrix(1, 9) = "N" : Grid.TextMatrix(2, 9) = 1500 : Grid.TextMatrix(4, 9) = "S__"
        Grid.TextMatrix(5, 10) = "Narration" : Grid.TextMatrix(1, 10) = "N" : Grid.TextMatrix(2, 10) = 4000 : Grid.TextMatrix(4, 10) = "S__"

        a_BokClDate = dtFrom.Value    ' From date
        a_ClDate = dtTo.Value   ' As on Date
        ' One pass per calendar day. Each pass runs three queries plus the balance lookups, so a
        ' long range means many round trips.
        While a_BokClDate <= a_ClDate
            Grid.Rows = Grid.Rows + 1

            Grid.TextMatrix(Grid.Rows - 1, 0) = "SubTitle"
            Grid.TextMatrix(Grid.Rows - 1, 4) = Format(a_BokClDate, "dd-MMM-yyyy")
            ' The opening balance is the stored balance at the end of the previous day, split into
            ' bank (column 7) and locker (column 8). The running balances below continue from
            ' these figures. Their sum goes in column 6, beside the "Opening Bal :" label in
            ' column 5.
            BankBall = GetBallanceInBankAsOnOfLedger(cmbLedgerID.Text, a_BokClDate.AddDays(-1))
            CashBall = GetBallanceInCashAsOnOfLedger(cmbLedgerID.Text, a_BokClDate.AddDays(-1))
            Grid.TextMatrix(Grid.Rows - 1, 5) = "Opening Bal :"
            Grid.TextMatrix(Grid.Rows - 1, 6) = MFNum(BankBall + CashBall)
            Grid.TextMatrix(Grid.Rows - 1, 7) = MFNum(BankBall)
            Grid.TextMatrix(Grid.Rows - 1, 8) = MFNum(CashBall)

            ' Marks the first entry row of the day for the day total below.
            LoopStart = Grid.Rows

            ' Locker-to-bank transfers (type LB) move the amount from the locker balance to the
            ' bank balance. For example, bank 500 and locker 300 with a transfer of 100 become 600
            ' and 200. All transfers are listed before the day's ledger transactions.
            Cmd = New OleDbCommand("Select TransAmt,Narration,TransNo,FinYearCode From P_TransferLockerToLedger Where LedgerID=? And TransDate =" & MakeDateConstForDisp(a_BokClDate, G__DATABASE_ENV) & " and TransType='LB'", Cn)
            Cmd.Parameters.Add(New OleDbParameter("@LedgerID", cmbLedgerID.Text))
            dtRd = Cmd.ExecuteReader
            Do While dtRd.Read = True
                Grid.Rows = Grid.Rows + 1
                BankBall = BankBall + dtRd.GetDouble(0)
                CashBall = CashBall - dtRd.GetDouble(0)

                Grid.TextMatrix(Grid.Rows - 1, 4) = "Locker To Bank"
                Grid.TextMatrix(Grid.Rows - 1, 7) = MFNum(BankBall)
                Grid.TextMatrix(Grid.Rows - 1, 8) = MFNum(CashBall)
                If chkDdDetails.Checked = True Then
                    ' Cheque and DD details for transfers are looked up with voucher type 202; the
                    ' transaction rows below use 201.
                    Grid.TextMatrix(Grid.Rows - 1, 10) = Trim(dtRd.GetString(1)) & " " & GetCheqDdDetails(dtRd.GetInt16(3), dtRd.GetInt64(2), 202)
                Else
                    Grid.TextMatrix(Grid.Rows - 1, 10) = Trim(dtRd.GetString(1))
                End If
            Loop
            Cmd = Nothing : dtRd = Nothing

            ' Bank-to-locker transfers (type BL) move the amount the other way, raising the locker
            ' balance and lowering the bank balance.
            Cmd = New OleDbCommand("Select TransAmt,Narration,TransNo,FinYearCode From P_TransferLockerToLedger Where LedgerID=? And TransDate =" & MakeDateConstForDisp(a_BokClDate, G__DATABASE_ENV) & " and TransType='BL'", Cn)
            Cmd.Parameters.Add(New OleDbParameter("@LedgerID", cmbLedgerID.Text))
            dtRd = Cmd.ExecuteReader
            Do While dtRd.Read = True
                Grid.Rows = Grid.Rows + 1
                CashBall = CashBall + dtRd.GetDouble(0)
                BankBall = BankBall - dtRd.GetDouble(0)

                Grid.TextMatrix(Grid.Rows - 1, 4) = "Bank to Locker"
                Grid.TextMatrix(Grid.Rows - 1, 7) = MFNum(BankBall)
                Grid.TextMatrix(Grid.Rows - 1, 8) = MFNum(CashBall)
                If chkDdDetails.Checked = True Then
                    Grid.TextMatrix(Grid.Rows - 1, 10) = Trim(dtRd.GetString(1)) & " " & GetCheqDdDetails(dtRd.GetInt16(3), dtRd.GetInt64(2), 202)
                Else
                    Grid.TextMatrix(Grid.Rows - 1, 10) = Trim(dtRd.GetString(1))
                End If
            Loop
            Cmd = Nothing : dtRd = Nothing

            ' The day's ledger transactions in TransNo order. The date is inlined through
            ' MakeDateConstForDisp, while the ledger ID goes in as the positional parameter.
            Cmd = New OleDbCommand("Select TransType,LedgerID,Head_ID,TransNo,TransDate,AmountBank,AmountCash,VoucherDescription,Narration,FinYearCode From P_LedgerTransaction Where LedgerID=? And TransDate =" & MakeDateConstForDisp(a_BokClDate, G__DATABASE_ENV) & "  Order By TransNo", Cn)
            Cmd.Parameters.Add(New OleDbParameter("@LedgerID", cmbLedgerID.Text))
            dtRd = Cmd.ExecuteReader
            Do While dtRd.Read = True
                Grid.Rows = Grid.Rows + 1
                Grid.TextMatrix(Grid.Rows - 1, 0) = Trim(dtRd.GetString(0))
                Grid.TextMatrix(Grid.Rows - 1, 1) = Trim(dtRd.GetString(1))
                Grid.TextMatrix(Grid.Rows - 1, 2) = Trim(dtRd.GetString(2))
                Grid.TextMatrix(Grid.Rows - 1, 3) = Format(dtRd.GetDateTime(4), "dd-MMM-yyyy")
                ' The head description is looked up by Head_ID alone first, then again with the
                ' ledger ID if the first lookup returns blank.
                strTH_Desc = GetTH_DescToTH_ID(dtRd.GetString(2))
                If Trim(strTH_Desc) = "" Then strTH_Desc = GetTH_DescToTH_ID(dtRd.GetString(2), dtRd.GetString(1))
                Grid.TextMatrix(Grid.Rows - 1, 4) = Trim(strTH_Desc)
                ' Type IN counts as income and any other type as expense. The row shows bank plus
                ' cash in column 5 or 6, while bank and cash move the two running balances
                ' separately. For example, an IN of 200 bank and 50 cash shows 250 under Income
                ' and raises bank by 200 and locker by 50.
                If Trim(dtRd.GetString(0)) = "IN" Then      'Income th
                    Grid.TextMatrix(Grid.Rows - 1, 5) = MFNum(dtRd.GetDouble(5) + dtRd.GetDouble(6))
                    Grid.TextMatrix(Grid.Rows - 1, 6) = "0.00"
                    BankBall = BankBall + dtRd.GetDouble(5)
                    CashBall = CashBall + dtRd.GetDouble(6)
                Else                                        ' expence.... th 
                    Grid.TextMatrix(Grid.Rows - 1, 6) = MFNum(dtRd.GetDouble(5) + dtRd.GetDouble(6))
                    Grid.TextMatrix(Grid.Rows - 1, 5) = "0.00"
                    BankBall = BankBall - dtRd.GetDouble(5)
                    CashBall = CashBall - dtRd.GetDouble(6)
                End If

                Grid.TextMatrix(Grid.Rows - 1, 7) = MFNum(BankBall)     'BallanceInBank
                Grid.TextMatrix(Grid.Rows - 1, 8) = MFNum(CashBall)     'BallanceInCash
                Grid.TextMatrix(Grid.Rows - 1, 9) = Trim(dtRd.GetString(7))     'Voucher i.e  Vno/date/vdesc 
                If chkDdDetails.Checked = True Then
                    Grid.TextMatrix(Grid.Rows - 1, 10) = Trim(dtRd.GetString(8)) & " " & GetCheqDdDetails(dtRd.GetInt16(9), dtRd.GetInt64(3), 201)
                Else
                    Grid.TextMatrix(Grid.Rows - 1, 10) = Trim(dtRd.GetString(8))
                End If
            Loop
            Cmd = Nothing : dtRd = Nothing
            GtotInBank = 0 : GtotInCash = 0
            TotFound = False
            ' Sums columns 5 and 6 over every row added for this day, transfer rows included.
            ' GtotInBank therefore ends as the day's income total and GtotInCash as its expense
            ' total. The body runs, and TotFound becomes True, only if at least one row was added.
            For i = LoopStart To Grid.Rows - 1
                GtotInBank = GtotInBank + MSNum(Grid.TextMatrix(i, 5))
                GtotInCash = GtotInCash + MSNum(Grid.TextMatrix(i, 6))
                TotFound = True
            Next
            If TotFound = True Then
                Grid.Rows = Grid.Rows + 1
                ' PrintOnePage prints TOTTYPE rows in bold.
                Grid.TextMatrix(Grid.Rows - 1, 0) = "TOTTYPE"
                Grid.TextMatrix(Grid.Rows - 1, 4) = "TOTAL :->"
                Grid.TextMatrix(Grid.Rows - 1, 5) = MFNum(GtotInBank)
                Grid.TextMatrix(Grid.Rows - 1, 6) = MFNum(GtotInCash)
            End If

            Grid.Rows = Grid.Rows + 1
            Grid.TextMatrix(Grid.Rows - 1, 0) = "SubFooter"

            ' The closing balance is read from the stored balance as on this date, not taken from
            ' the running figures above.
            BankBall = GetBallanceInBankAsOnOfLedger(cmbLedgerID.Text, a_BokClDate)
            CashBall = GetBallanceInCashAsOnOfLedger(cmbLedgerID.Text, a_BokClDate)
            Grid.TextMatrix(Grid.Rows - 1, 5) = "Closing Bal :"
            Grid.TextMatrix(Grid.Rows - 1, 6) = MFNum(BankBall + CashBall)
            Grid.TextMatrix(Grid.Rows - 1, 7) = MFNum(BankBall)
            Grid.TextMatrix(Grid.Rows - 1, 8) = MFNum(CashBall)

            ' The next day is the 1st only when this date is the last day of its month. The month
            ' row then totals income and expense for the whole month through the lookups, even if
            ' the range began mid-month. A range that ends before a month's end gets no month row
            ' for that month.
            If (a_BokClDate.AddDays(1)).Day = 1 Then
                Grid.Rows = Grid.Rows + 1
                Grid.TextMatrix(Grid.Rows - 1, 0) = "MonthFooter"
                Grid.TextMatrix(Grid.Rows - 1, 4) = "MONTH TOTAL(" & Format(a_BokClDate, "MMM-yyyy") & "):->"
                BankBall = GetTotalIncomeInBank(cmbLedgerID.Text, a_BokClDate.Month, a_BokClDate.Year)
                CashBall = GetTotalIncomeInCash(cmbLedgerID.Text, a_BokClDate.Month, a_BokClDate.Year)
                Grid.TextMatrix(Grid.Rows - 1, 5) = MFNum(BankBall + CashBall)
                BankBall = GetTotalExpenseInBank(cmbLedgerID.Text, a_BokClDate.Month, a_BokClDate.Year)
                CashBall = GetTotalExpenseInCash(cmbLedgerID.Text, a_BokClDate.Month, a_BokClDate.Year)
                Grid.TextMatrix(Grid.Rows - 1, 6) = MFNum(BankBall + CashBall)
            End If

            a_BokClDate = a_BokClDate.AddDays(1)
        End While
        ' Rows 0 to 5 are metadata, so six rows or fewer means no day was added.
        If Grid.Rows <= 6 Then MsgBox("No any transaction within selected date range.", MsgBoxStyle.Critical) : dtTo.Focus()
        Cmd = Nothing : dtRd = Nothing
        Finally
            ' The connection is closed even when a query or lookup throws.
            Cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fills Grid2 with one row per distinct transaction type and head of the ledger, each carrying
    ''' its year total. It also fills the four balance labels printed at the top of section 2. The
    ''' year used is G__CUR_FINYEARCODE, not the year of the chosen dates.
    ''' </summary>
    Private Sub SetGrid2()
        Dim Cn As New OleDbConnection
        Dim a_BokClDate As Date, a_ClDate As Date
        Dim BankBall As Double, CashBall As Double, GtotInBank As Double, GtotInCash As Double, strTH_Desc As String
        Dim Cmd As OleDbCommand
        Dim dtRd As OleDbDataReader

        Cn.ConnectionString = ConString
        Cn.Open()
        Grid2.Clear()
        Grid2.Cols = 7
        Grid2.Rows = 6
        BankBall = 0 : CashBall = 0
        Grid2.TextMatrix(5, 0) = "TransType" : Grid2.TextMatrix(1, 0) = "N" : Grid2.TextMatrix(2, 0) = 0 : Grid2.TextMatrix(4, 0) = "S__"
        Grid2.TextMatrix(5, 1) = "" : Grid2.TextMatrix(1, 1) = "N" : Grid2.TextMatrix(2, 1) = 0 : Grid2.TextMatrix(4, 1) = "S__"
        Grid2.TextMatrix(5, 2) = "Head_ID" : Grid2.TextMatrix(1, 2) = "N" : Grid2.TextMatrix(2, 2) = 0 : Grid2.TextMatrix(4, 2) = "S__"
        Grid2.TextMatrix(5, 3) = "" : Grid2.TextMatrix(1, 3) = "N" : Grid2.TextMatrix(2, 3) = 0 : Grid2.TextMatrix(4, 3) = "S__"
        Grid2.TextMatrix(5, 4) = "Transaction Head" : Grid2.TextMatrix(1, 4) = "N" : Grid2.TextMatrix(2, 4) = 3000 : Grid2.TextMatrix(4, 4) = "S__"
        Grid2.TextMatrix(5, 5) = "Income" : Grid2.TextMatrix(1, 5) = "Y" : Grid2.TextMatrix(2, 5) = 2000 : Grid2.TextMatrix(4, 5) = "N__"
        Grid2.TextMatrix(5, 6) = "Expense" : Grid2.TextMatrix(1, 6) = "Y" : Grid2.TextMatrix(2, 6) = 2000 : Grid2.TextMatrix(4, 6) = "N__"
        ' DISTINCT runs over type, ledger and head, so a head used both as IN and as another type
        ' gives two rows.
        Cmd = New OleDbCommand("Select Distinct TransType,LedgerID,Head_ID From P_LedgerTransaction Where LedgerID=? And FinYearCode=?", Cn)
        Cmd.Parameters.Add(New OleDbParameter("@LedgerID", cmbLedgerID.Text))
        Cmd.Parameters.Add(New OleDbParameter("@FinYearCode", G__CUR_FINYEARCODE))
        dtRd = Cmd.ExecuteReader
        Do While dtRd.Read = True
            Grid2.Rows = Grid2.Rows + 1
            Grid2.TextMatrix(Grid2.Rows - 1, 0) = Trim(dtRd.GetString(0))
            Grid2.TextMatrix(Grid2.Rows - 1, 1) = ""
            Grid2.TextMatrix(Grid2.Rows - 1, 2) = Trim(dtRd.GetString(2))
            Grid2.TextMatrix(Grid2.Rows - 1, 3) = ""
            strTH_Desc = GetTH_DescToTH_ID(dtRd.GetString(2))
            If Trim(strTH_Desc) = "" Then strTH_Desc = GetTH_DescToTH_ID(dtRd.GetString(2), dtRd.GetString(1))
            Grid2.TextMatrix(Grid2.Rows - 1, 4) = Trim(strTH_Desc)

            ' Income heads put bank plus cash in column 5 and leave column 6 empty; other types do
            ' the reverse.
            If Trim(dtRd.GetString(0)) = "IN" Then      'Income th
                CashBall = GetTotalIncomeInCash(dtRd.GetString(1), G__CUR_FINYEARCODE, dtRd.GetString(2))
                BankBall = GetTotalIncomeInBank(dtRd.GetString(1), G__CUR_FINYEARCODE, dtRd.GetString(2))
                GtotInBank = CashBall + BankBall
                Grid2.TextMatrix(Grid2.Rows - 1, 5) = FormatNum(GtotInBank, 2)
                Grid2.TextMatrix(Grid2.Rows - 1, 6) = ""
            Else                                        ' expence.... th 
                CashBall = GetTotalExpenseInCash(dtRd.GetString(1), G__CUR_FINYEARCODE, dtRd.GetString(2))
                BankBall = GetTotalExpenseInBank(dtRd.GetString(1), G__CUR_FINYEARCODE, dtRd.GetString(2))
                GtotInCash = CashBall + BankBall
                Grid2.TextMatrix(Grid2.Rows - 1, 6) = FormatNum(GtotInCash, 2)
                Grid2.TextMatrix(Grid2.Rows - 1, 5) = ""
            End If
        Loop
        Cmd = Nothing : dtRd = Nothing

        ' The year is bounded by 31 March of G__CUR_FINYEARCODE and 31 March of the following
        ' year. For a code N, the opening balance is the one as on 31 March of N and the closing
        ' balance the one as on 31 March of N + 1.
        a_BokClDate = New Date(G__CUR_FINYEARCODE, 3, 31)
        a_ClDate = New Date(G__CUR_FINYEARCODE + 1, 3, 31)
        BankBall = GetBallanceInBankAsOnOfLedger(cmbLedgerID.Text, a_BokClDate)
        CashBall = GetBallanceInCashAsOnOfLedger(cmbLedgerID.Text, a_BokClDate)
        lblOpBal.Text = FormatNum(BankBall + CashBall, 2)

        ' Year income and expense come from the two-argument lookups, each summing bank and cash.
        BankBall = GetTotalIncomeInBank(cmbLedgerID.Text, G__CUR_FINYEARCODE)
        CashBall = GetTotalIncomeInCash(cmbLedgerID.Text, G__CUR_FINYEARCODE)
        lblTotIncome.Text = FormatNum(BankBall + CashBall, 2)

        BankBall = GetTotalExpenseInBank(cmbLedgerID.Text, G__CUR_FINYEARCODE)
        CashBall = GetTotalExpenseInCash(cmbLedgerID.Text, G__CUR_FINYEARCODE)
        lblTotExpense.Text = FormatNum(BankBall + CashBall, 2)

        BankBall = GetBallanceInBankAsOnOfLedger(cmbLedgerID.Text, a_ClDate)
        CashBall = GetBallanceInCashAsOnOfLedger(cmbLedgerID.Text, a_ClDate)
        lblCloseBal.Text = FormatNum(BankBall + CashBall, 2)

        Cn.Close()
    End Sub
    ''' <summary>
    ''' Builds a one-line cheque or DD description for a voucher from P_ChequeDDInfo, matched on
    ''' voucher type, number and financial year. It starts with "Cheq#" for PayType C and "DD#"
    ''' otherwise, then adds the number, " Dt:" with the date, " Bank:" and " FavorOf:". Only the
    ''' first matching row is used; with no match it returns an empty string. Each call opens its
    ''' own connection, separate from the one whose reader SetGrid is still reading.
    ''' </summary>
    Private Function GetCheqDdDetails(ByVal FinYear As Short, ByVal TransNo As Long, ByVal VType As Byte) As String
        Dim Cmd As OleDbCommand
        Dim dtRd As OleDbDataReader
        Dim ChDdNo As String = ""
        Dim Cn As Object = New OleDbConnection
        Cn.ConnectionString = ConString
        Cn.Open()
        Cmd = New OleDbCommand("Select PayType,CheqDDNo,Dated,BankName,InFavorOf From P_ChequeDDInfo Where VType=" & VType & " And VNo=" & TransNo & " And FinYearCode=" & FinYear & " ", Cn)
        dtRd = Cmd.ExecuteReader
        If Not dtRd.Read = False Then
            If Trim(dtRd.GetString(0)) = "C" Then
                ChDdNo = "Cheq#"
            Else
                ChDdNo = "DD#"
            End If
            ChDdNo = ChDdNo & Trim(dtRd.GetString(1))
            ChDdNo = ChDdNo & " Dt:" & Format(dtRd.GetDateTime(2), "dd-MMM-yyyy")
            ChDdNo = ChDdNo & " Bank:" & Trim(dtRd.GetString(3))
            ChDdNo = ChDdNo & " FavorOf:" & Trim(dtRd.GetString(4))
        End If
        Cmd = Nothing : dtRd = Nothing
        Cn.Close()
        Return ChDdNo
    End Function
    ''' <summary>
    ''' Prepares a print run rather than printing anything. It checks permission, resets the section
    ''' and header flags, reads the width ratio and body font size from the ShowLedgers print setup,
    ''' and sets the three string alignments. It must run before PD starts, because PrintOnePage
    ''' reads all of this state.
    ''' </summary>
    Private Sub PrintReport()
        If Perm.Print <> "Y" Then MsgBox("You are not authorised to print(show) ledger.", MsgBoxStyle.Information) : Exit Sub

        IsReportHeader = True : IsPageHeader = True : IsReportFooter = False : IsPageFooter = False : RepSection = 1


        PrnPixelRatioX = GetPrintSetupEnvironment("Width_Ratio_Col", "ShowLedgers")
        NormalFontSize = GetPrintSetupEnvironment("Normal_Font_Size", "ShowLedgers")

        LeftAline.Alignment = System.Drawing.StringAlignment.Near
        CenterAline.Alignment = System.Drawing.StringAlignment.Center
        RightAline.Alignment = System.Drawing.StringAlignment.Far
    End Sub
    ''' <summary>
    ''' Opens the report setup dialog for the ShowLedgers key. PrintReport reads that key's
    ''' Width_Ratio_Col and Normal_Font_Size on the next run.
    ''' </summary>
    Private Sub cmdSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        Dim Obj As New frmReportSetupDialog
        Obj.strSource = "ShowLedgers"
        Obj.ShowDialog()
        Obj = Nothing
    End Sub
    ''' <summary>
    ''' Opens page setup for PD under the same ShowLedgers key.
    ''' </summary>
    Private Sub cmdPageSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPageSetting.Click
        Dim Obj As IntactPrinting.IntactPrinterSetup
        Obj = New IntactPrinting.IntactPrinterSetup("ShowLedgers", PD)
        Obj.ShowPageSetupDialog()
    End Sub

    ''' <summary>
    ''' Preview path. The flag is set before validation, so the page-range logic stays off.
    ''' Validation requires a ledger, a From date not after the To date, and both dates in one
    ''' financial year; then the grids are rebuilt, the state reset and the preview dialog drives
    ''' PD.
    ''' </summary>
    Private Sub cmdPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintPreview.Click
        isPrintPreview = True
        If Trim(cmbLedgerID.Text) = "" Then MsgBox("Select Ledger ID.", MsgBoxStyle.Critical) : cmbLedgerID.Focus() : Exit Sub
        If dtTo.Value < dtFrom.Value Then MsgBox("Invalid Date Range.", MsgBoxStyle.Critical) : dtTo.Focus() : Exit Sub
        If GetFinYearByDate(dtFrom.Value) <> GetFinYearByDate(dtTo.Value) Then MsgBox("Date Range Shoud Be Within Same Finantial Year.", MsgBoxStyle.Critical) : dtTo.Focus() : Exit Sub
        ShowWaitWindow()
        FinYearCode = GetFinYearByDate(dtFrom.Value)

        SetGrid()
        If chkFinYearSummary.Checked = True Then SetGrid2()
        HideWaitWindow()
        ' A single day already yields 8 rows (6 metadata rows, SubTitle and SubFooter), so this
        ' holds whenever the range contains a day.
        If Grid.Cols > 6 And Grid.Rows > 7 Then
            PrintReport()
        End If

        Dim Obj As IntactPrinting.IntactPrinterSetup
        Obj = New IntactPrinting.IntactPrinterSetup("ShowLedgers", PD)
        Obj.ShowPrintPreviewDialog()
    End Sub

    ''' <summary>
    ''' Print path. It matches the preview but has no wait window, and the print dialog is where a
    ''' page range can be chosen.
    ''' </summary>
    Private Sub cmdPrintReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintReport.Click
        isPrintPreview = False
        If Trim(cmbLedgerID.Text) = "" Then MsgBox("Select Ledger ID.", MsgBoxStyle.Critical) : cmbLedgerID.Focus() : Exit Sub
        If dtTo.Value < dtFrom.Value Then MsgBox("Invalid Date Range.", MsgBoxStyle.Critical) : dtTo.Focus() : Exit Sub
        If GetFinYearByDate(dtFrom.Value) <> GetFinYearByDate(dtTo.Value) Then MsgBox("Date Range Shoud Be Within Same Finantial Year.", MsgBoxStyle.Critical) : dtTo.Focus() : Exit Sub

        FinYearCode = GetFinYearByDate(dtFrom.Value)

        SetGrid()
        If chkFinYearSummary.Checked = True Then SetGrid2()

        If Grid.Cols > 6 And Grid.Rows > 7 Then
            PrintReport()
        End If
        Dim Obj As IntactPrinting.IntactPrinterSetup
        Obj = New IntactPrinting.IntactPrinterSetup("ShowLedgers", PD)
        Obj.ShowPrintDialog()
    End Sub
End Class
