' Builds a month-by-month pay bill report for the employees and pay heads ticked in two selection
' dialogs, then prints it, previews it or exports it to Excel. Each button handler copies the From
' and To months into fields and then calls three methods in order. SetGrid lays out a hidden grid
' whose first five rows carry column metadata and whose sixth row holds captions.
' FillGridByOldData loads each employee's stored values month by month and closes each employee's
' block with a TOT row, and CalculateColumnTotal fills the final grand-total row. Printing runs
' through PD_PrintPage, which is called once per page and keeps its place in the fields iRR, Page,
' PGTot and the header flags that PrintReport resets. cmdSend_Click writes the same grid to a new
' workbook instead, adding eleven employee-detail columns read from PS_Employee.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb

Public Class frmPayBillMonthWiseDetailReport

    ''' <summary>
    ''' Permission flags for this report; Display, Print and PrintDuplicate are each compared with
    ''' "Y" before the report is shown, printed or exported.
    ''' </summary>
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(1030)
    ''' <summary>
    ''' Print helper used with a running print line: StartPrintFrom sets the line, PrintField draws
    ''' one cell along it, NewLine moves it down and CurLine reports its position.
    ''' </summary>
    Dim prnObj As New CommonLibrary.PrintReport

    ''' <summary>
    ''' Page number printed in each page header; the report header sets it to 1 and each page break
    ''' raises it.
    ''' </summary>
    Dim Page As Long

    Dim MyFont, MyTempFont As System.Drawing.Font

    ''' <summary>
    ''' While True, the next PrintPage call draws the titles and restarts the row cursor at the
    ''' first data row; PrintReport and the end of a finished run set it.
    ''' </summary>
    Dim IsReportHeader As Boolean
    ''' <summary>
    ''' When True, the next PrintPage call draws the column captions and top rules before any data;
    ''' every page break sets it.
    ''' </summary>
    Dim IsPageHeader As Boolean
    Dim IsReportFooter As Boolean
    Dim IsPageFooter As Boolean


    Dim LinePerPage As Single
    ''' <summary>
    ''' Running vertical drawing position on the current page.
    ''' </summary>
    Dim YCo_ordinate As Single
    Dim LeftMarg, RightMarg As Single
    ''' <summary>
    ''' Height of one line in the normal font, measured once in the report header and used in every
    ''' page-break test.
    ''' </summary>
    Dim HeightOfNextLine As Single

    ''' <summary>
    ''' Alignment formats given their values by PrintReport; CenterAline centres the title lines.
    ''' </summary>
    Dim LeftAline As New StringFormat()
    Dim CenterAline As New StringFormat()
    Dim RightAline As New StringFormat()

    ''' <summary>
    ''' PD_PrintPage draws only while this is 1; PrintReport sets it to 1, and the handler leaves it
    ''' at 1 after a finished run.
    ''' </summary>
    Dim RepSection As Byte

    Dim MyConnG As Object = New OleDbConnection
    Dim strCond As String
    Dim strFixCond As String

    ''' <summary>
    ''' Alignment code from prnObj passed to PrintField: left for columns whose type code starts
    ''' with "S", right for all others.
    ''' </summary>
    Dim AligmentPara As Byte

    ''' <summary>
    ''' Divisor that turns a grid column width (row 2 of the grid) into a print width; PrintReport
    ''' reads it from print setup.
    ''' </summary>
    Dim PrnPixelRatioX As Byte
    Dim NormalFontSize As Integer
    Dim NormalFontFace As String

    ''' <summary>
    ''' Key for the print setup values; the same text is used by the setup, page setting, print and
    ''' preview handlers.
    ''' </summary>
    Dim strPrintSetupSource As String

    ''' <summary>
    ''' Rule positions: VLine_Y1 and VLine_Y2 bound the vertical rules of the row just printed,
    ''' VLine_X walks across the column edges, and VLine_XL is the right edge of the table.
    ''' </summary>
    Dim VLine_Y1, VLine_Y2, VLine_X, VLine_XL As Single
    ''' <summary>
    ''' Page totals indexed by grid column; PrintReport resizes the array to the column count
    ''' because the six slots declared here cannot hold every column.
    ''' </summary>
    Dim PGTot(5) As Double
    ''' <summary>
    ''' Range bounds copied from the date pickers by each button handler before SetGrid runs; only
    ''' the month and year of each picker are used.
    ''' </summary>
    Private FromMonth, ToMonth As Byte
    Private FromYear, ToYear As Integer

    ''' <summary>
    ''' The grid is a working table and is never shown. Both selection dialogs are created once
    ''' here, and the same instances are reused by every later dialog and run. Their lists are
    ''' loaded for the initial date range.
    ''' </summary>
    Private Sub frmPayBillMonthWiseDetailReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Grid.Visible = False

        txtTitleLine1.Text = "Pay Bill Month Wise"
        txtTitleLine2.Text = "From " & Format(dtFrom.Value, "MMM-yyyy") & " To " & Format(dtTo.Value, "MMM-yyyy")

        frmObjEmpList = New frmEmployeeList
        RefreshEmpList()

        frmObjPHHeads = New frmColumnSetting
        RefreshPHList()
    End Sub

    ''' <summary>
    ''' Escape closes the form, and Enter is sent on as Tab so that focus moves to the next control;
    ''' all other keys pass through unchanged.
    ''' </summary>
    Private Sub frmPayBillMonthWiseDetailReport_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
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
    ''' Grid layout: rows 0 to 4 are hidden metadata (pay head ID, "Y"/"N" total flag, width,
    ''' expression, type code) and row 5 holds captions. Columns 0 to 4 are hidden, with column 1
    ''' marking each row "Detail" or "TOT" and column 4 holding the employee ID. Column 5 holds the
    ''' serial number.
    ''' </summary>
    Private Sub SetGrid()
        Dim iCol As Integer
        Dim IsMonID As Boolean
        Dim iSeq As Integer

        Grid.Clear()
        Grid.Cols = 6
        Grid.Rows = 6
        Grid.RowHeight(0) = 0
        Grid.RowHeight(1) = 0
        Grid.RowHeight(2) = 0
        Grid.RowHeight(3) = 0
        Grid.RowHeight(4) = 0
        Grid.RowHeight(5) = 800

        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 0
        Grid.ColWidth(5) = 800

        ' The serial number counts selected employees, not rows.
        iSeq = 1
        Grid.TextMatrix(5, 5) = "Sr. No."
        Grid.TextMatrix(2, 5) = 500
        Grid.TextMatrix(4, 5) = "S__"

        ' Each employee ticked in column 4 of the employee dialog gets one block: a row for every
        ' month and then a closing TOT row, with the serial number only on the block's first row.
        ' A three-month range gives a block of four rows.
        For iCol = 0 To frmObjEmpList.Grid.RowCount - 1
            If frmObjEmpList.Grid.Item(4, iCol).Value = True Then
                Grid.Rows = Grid.Rows + 1
                Grid.TextMatrix(Grid.Rows - 1, 5) = iSeq

                Dim iMon As Byte = FromMonth
                Dim iYear As Integer = FromYear

                ' Rows is raised after each month, so when the loop exits the newest row is an
                ' empty one past the last month. That row becomes the TOT row and gets no employee
                ' ID.
                Do
                    Grid.TextMatrix(Grid.Rows - 1, 4) = frmObjEmpList.Grid.Item(1, iCol).Value
                    Grid.TextMatrix(Grid.Rows - 1, 1) = "Detail"
                    Grid.Rows = Grid.Rows + 1

                    ' The end test comes before the month is stepped, so a one-month range still
                    ' yields one detail row.
                    If iMon = ToMonth And iYear = ToYear Then
                        Exit Do
                    End If

                    ' December rolls over to January of the next year.
                    If iMon = 12 Then
                        iMon = 1
                        iYear = iYear + 1
                    Else
                        iMon = iMon + 1
                    End If
                Loop While True
                Grid.TextMatrix(Grid.Rows - 1, 1) = "TOT"

                iSeq = iSeq + 1
            End If
        Next

        IsMonID = False

        ' Only pay heads ticked in column 5 of the column dialog become columns, in the dialog's
        ' row order. A single Month column of type "SMN" is inserted just before the first head
        ' whose type is not "S__", so any "S__" heads listed before it stay to its left.
        For iCol = 0 To frmObjPHHeads.Grid.RowCount - 1
            If frmObjPHHeads.Grid.Item(5, iCol).Value = True Then
                If Trim(frmObjPHHeads.Grid.Item(6, iCol).Value) <> "S__" And IsMonID = False Then
                    Grid.Cols = Grid.Cols + 1
                    Grid.TextMatrix(0, Grid.Cols - 1) = "MON__ID"
                    Grid.TextMatrix(1, Grid.Cols - 1) = "N"
                    Grid.TextMatrix(2, Grid.Cols - 1) = 1000
                    Grid.TextMatrix(3, Grid.Cols - 1) = ""
                    Grid.TextMatrix(4, Grid.Cols - 1) = "SMN"
                    Grid.TextMatrix(5, Grid.Cols - 1) = "Month"
                    Grid.ColWidth(Grid.Cols - 1) = 1000

                    IsMonID = True
                End If

                Grid.Cols = Grid.Cols + 1
                Grid.TextMatrix(0, Grid.Cols - 1) = frmObjPHHeads.Grid.Item(1, iCol).Value
                ' Column 4 of the dialog decides whether the head is totalled ("Y") on the
                ' page-total and grand-total rows.
                Grid.TextMatrix(1, Grid.Cols - 1) = IIf(frmObjPHHeads.Grid.Item(4, iCol).Value = True, "Y", "N")
                Grid.TextMatrix(2, Grid.Cols - 1) = frmObjPHHeads.Grid.Item(3, iCol).Value
                Grid.TextMatrix(3, Grid.Cols - 1) = frmObjPHHeads.Grid.Item(7, iCol).Value
                Grid.TextMatrix(4, Grid.Cols - 1) = frmObjPHHeads.Grid.Item(6, iCol).Value
                Grid.TextMatrix(5, Grid.Cols - 1) = frmObjPHHeads.Grid.Item(2, iCol).Value
                Grid.ColWidth(Grid.Cols - 1) = frmObjPHHeads.Grid.Item(3, iCol).Value
            End If
        Next

        ' These messages only inform; the calling handlers repeat the same test and stop before
        ' filling. When the grid is not empty, one more row is added for the grand total, with its
        ' label in the first non-fixed column.
        If Grid.Cols <= Grid.FixedCols Then
            MsgBox("No any Pay Head is set in the selected Rule ID.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly + MsgBoxStyle.DefaultButton1)
            Exit Sub
        ElseIf Grid.Rows <= Grid.FixedRows Then
            MsgBox("No any Employee is set in the selected Rule ID.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly + MsgBoxStyle.DefaultButton1)
        Else
            Grid.Rows = Grid.Rows + 1
            Grid.TextMatrix(Grid.Rows - 1, Grid.FixedCols) = "TOTAL :->"

            Grid.Row = 6
            Grid.Col = 5
            Grid.Col = 6
        End If
    End Sub

    ''' <summary>
    ''' The outer loop stops before the grand-total row and moves block by block. Each pass ends
    ''' with iRow set to the block's TOT row, and Next then moves to the first row of the next
    ''' block.
    ''' </summary>
    Private Sub FillGridByOldData()
        Dim iRow, iCol As Integer
        Dim strIncValue As String
        Dim PHGrandTOT, PHValueDbl As Double
        Dim TmpMon As Byte
        Dim TmpYear, TmpRow As Integer

        For iRow = Grid.FixedRows To Grid.Rows - 2
            ' Fallback TOT row for a grid whose columns are all "S__": the month count is added to
            ' the block's first row. From November to February of the next year the count is 12 +
            ' 2 - 11 + 1 = 4, so rows iRow to iRow+3 hold the months and iRow+4 is TOT.
            TmpRow = iRow + (ToYear - FromYear) * 12 + ToMonth - FromMonth + 1
            For iCol = Grid.FixedCols To Grid.Cols - 1
                ' Each "S__" head is text that is read once, for the first month, and written only
                ' on the block's first row.
                If Trim(Grid.TextMatrix(4, iCol)) = "S__" Then
                    TmpMon = FromMonth
                    TmpYear = FromYear
                    strIncValue = GetPayHeadStringValue(Trim(Grid.TextMatrix(0, iCol)), Grid.TextMatrix(iRow, 4), TmpYear, TmpMon, "")
                    Grid.TextMatrix(iRow, iCol) = Trim(strIncValue)
                Else
                    TmpMon = FromMonth
                    TmpYear = FromYear
                    PHGrandTOT = 0
                    ' All other columns walk the month rows from the block's first row. An "SMN"
                    ' column gets the month name and year, and every other column gets the stored
                    ' amount for that row's employee and month, which is also added to the
                    ' employee's total.
                    TmpRow = iRow

                    Do While True
                        If Trim(Grid.TextMatrix(4, iCol)) = "SMN" Then
                            Grid.TextMatrix(TmpRow, iCol) = Trim(GetShortMonthName(TmpMon)) & " " & TmpYear
                        Else
                            PHValueDbl = GetPayHeadOldValue(Trim(Grid.TextMatrix(0, iCol)), Grid.TextMatrix(TmpRow, 4), TmpYear, TmpMon)

                            Grid.TextMatrix(TmpRow, iCol) = FormatNum(PHValueDbl, 2)
                            PHGrandTOT = PHGrandTOT + PHValueDbl
                        End If

                        TmpRow = TmpRow + 1

                        If TmpMon = ToMonth And TmpYear = ToYear Then
                            Exit Do
                        End If

                        If TmpMon = 12 Then
                            TmpMon = 1
                            TmpYear = TmpYear + 1
                        Else
                            TmpMon = TmpMon + 1
                        End If
                    Loop

                    ' After the loop TmpRow is the TOT row, which receives either the label or the
                    ' employee's total across the whole range.
                    If Trim(Grid.TextMatrix(4, iCol)) = "SMN" Then
                        Grid.TextMatrix(TmpRow, iCol) = "TOTAL"
                    Else
                        Grid.TextMatrix(TmpRow, iCol) = FormatNum(PHGrandTOT, 2)
                    End If
                End If
            Next

            ' Changing the For variable here is what skips the rows the month loop has already
            ' filled.
            iRow = TmpRow
        Next
    End Sub

    ''' <summary>
    ''' Writes the grand total into the last row for each column flagged "Y" whose type does not
    ''' start with "S". TOT rows are skipped because they already sum their own month rows, so each
    ''' amount is counted once; for two employees over three months, six detail cells are added.
    ''' </summary>
    Private Sub CalculateColumnTotal()
        Dim iCol, iRow As Integer
        Dim PHGrandTOT As Double

        For iCol = Grid.FixedCols To Grid.Cols - 1
            If Trim(Grid.TextMatrix(1, iCol)) = "Y" And Not Mid(Grid.TextMatrix(4, iCol), 1, 1) = "S" Then
                PHGrandTOT = 0
                For iRow = Grid.FixedRows To Grid.Rows - 2
                    If Trim(Grid.TextMatrix(iRow, 1)) <> "TOT" Then
                        PHGrandTOT = PHGrandTOT + DeformatNum(Grid.TextMatrix(iRow, iCol))
                    End If
                Next

                Grid.TextMatrix(Grid.Rows - 1, iCol) = FormatNum(PHGrandTOT, 2)
            End If
        Next
    End Sub

    Private Sub cmbExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbExit.Click
        ExitPoint()
    End Sub

    ''' <summary>
    ''' Returns 0 for a blank or space-only string, and otherwise the value that DeformatNum gives.
    ''' </summary>
    Private Function MSNum(ByVal strNum As String) As Double
        If Trim(strNum) = "" Then
            MSNum = 0
        Else
            MSNum = DeformatNum(strNum)
        End If
    End Function

    ''' <summary>
    ''' Formats the number with two decimals, returning "0.00" directly for zero.
    ''' </summary>
    Private Function MFNum(ByVal dblNum As Double) As String
        If dblNum = 0 Then
            MFNum = "0.00"
        Else
            MFNum = FormatNum(dblNum, 2)
        End If
    End Function

    ''' <summary>
    ''' Returns a string field trimmed, or an empty string when the field is NULL.
    ''' </summary>
    Private Function ReaderText(ByVal dr As OleDbDataReader, ByVal iField As Integer) As String
        If dr.IsDBNull(iField) Then
            ReaderText = ""
        Else
            ReaderText = Trim(dr.GetString(iField))
        End If
    End Function

    ''' <summary>
    ''' Returns a date field as dd-MMM-yyyy text, or an empty string when the field is NULL.
    ''' </summary>
    Private Function ReaderDate(ByVal dr As OleDbDataReader, ByVal iField As Integer) As String
        If dr.IsDBNull(iField) Then
            ReaderDate = ""
        Else
            ReaderDate = Format(dr.GetDateTime(iField), "dd-MMM-yyyy")
        End If
    End Function

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    ''' <summary>
    ''' The print document calls this once per page, and each call resumes where the last one
    ''' stopped: iRR holds the next grid row, Page the page number, PGTot the page sums and VLine_Y1
    ''' the top of the next rule segment. Setting e.HasMorePages before returning asks for another
    ''' call, and returning without it ends the job.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        If RepSection = 1 Then
            ' Permissions are checked on every page. A refusal returns without setting
            ' HasMorePages, so printing stops at the current page.
            If Perm.Display <> "Y" Then
                MsgBox("You are not authorised to show this report.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly + MsgBoxStyle.DefaultButton1)
                Exit Sub
            End If
            If Perm.Print <> "Y" Then
                MsgBox("You are not authorised to print this report.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly + MsgBoxStyle.DefaultButton1)
                Exit Sub
            End If
            If Perm.PrintDuplicate <> "Y" Then
                MsgBox("You are not authorised to print duplicate copy of this report.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly + MsgBoxStyle.DefaultButton1)
                Exit Sub
            End If

            ' The report header runs only on the first page of a run. It resets the row cursor to
            ' the first data row and starts at column FixedCols - 1, the employee ID column, which
            ' is printed like any other column.
            If IsReportHeader = True Then
                MyFont = Nothing
                MyFont = New Font(NormalFontFace, NormalFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
                HeightOfNextLine = MyFont.GetHeight(e.Graphics)

                YCo_ordinate = e.MarginBounds.Top
                LeftMarg = e.MarginBounds.Left

                Page = 1

                iRR = Grid.FixedRows()
                iCC = Grid.FixedCols() - 1

                ' Right edge of the table: the left margin plus, for each positive width, the
                ' width divided by PrnPixelRatioX plus 5 of padding, plus 3 at the end. With a
                ' ratio of 10 and widths of 500 and 1000, this is left + 55 + 105 + 3.
                VLine_XL = LeftMarg
                Do While iCC < Grid.Cols
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        VLine_XL = VLine_XL + Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                    End If
                    iCC = iCC + 1
                Loop
                VLine_XL = VLine_XL + 3


                MyTempFont = Nothing
                MyTempFont = New Font(NormalFontFace, NormalFontSize + 6, FontStyle.Regular, GraphicsUnit.Pixel)

                e.Graphics.DrawString(Trim(txtTitleLine1.Text), MyTempFont, System.Drawing.Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                e.Graphics.DrawString(Trim(txtTitleLine2.Text), MyTempFont, System.Drawing.Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                MyTempFont = Nothing
                MyTempFont = New Font(NormalFontFace, NormalFontSize + 2, FontStyle.Bold, GraphicsUnit.Pixel)
                e.Graphics.DrawString(Trim(G__COMPANYNAME) & ", " & Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyTempFont, System.Drawing.Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                ' The company line is drawn in a larger font but advances only by the normal font
                ' height.
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                '***************************************************
                IsReportHeader = False
            End If

            ' Page header: on later pages a single bold line repeats the title, company and range.
            ' It is followed by the page number, a top rule and the column captions from row 5.
            If IsPageHeader = True Then
                MyTempFont = Nothing
                MyTempFont = New Font(NormalFontFace, NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)

                If Page > 1 Then
                    e.Graphics.DrawString(Trim(txtTitleLine1.Text) & " of " & Trim(G__COMPANYNAME) & ", " & Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2) & ",  From " & Format(dtFrom.Value, "MMM-yyyy") & " To " & Format(dtTo.Value, "MMM-yyyy"), MyTempFont, System.Drawing.Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                    YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
                End If

                ' The page number is placed at the margin width less 100, measured from the page's
                ' left edge.
                e.Graphics.DrawString("Page : " & Page, MyTempFont, System.Drawing.Brushes.Black, e.MarginBounds.Width - 100, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                VLine_Y1 = YCo_ordinate
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)

                iCC = Grid.FixedCols() - 1

                Do While iCC < Grid.Cols
                    ' Page sums are cleared here, so the totals on each page cover only that
                    ' page's rows.
                    PGTot(iCC) = 0
                    If Mid(Grid.TextMatrix(4, iCC), 1, 1) = "S" Then
                        AligmentPara = prnObj.LeftAline
                    Else
                        AligmentPara = prnObj.RightAline
                    End If

                    prnObj.PrintField(e, Trim(Grid.TextMatrix(Grid.FixedRows - 1, iCC)), Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, AligmentPara, MyTempFont, System.Drawing.Brushes.Black)

                    iCC = iCC + 1
                Loop

                prnObj.NewLine(5)

                iCC = Grid.FixedCols() - 1

                VLine_X = LeftMarg
                VLine_Y2 = prnObj.CurLine

                e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)

                ' Separators sit 3 past each running edge. The loop stops one column short because
                ' VLine_XL closes the right side.
                Do While iCC < Grid.Cols - 1
                    VLine_X = VLine_X + Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                    e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)

                    iCC = iCC + 1
                Loop

                e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)
                VLine_Y1 = VLine_Y2
                '****************************************************

                YCo_ordinate = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                IsPageHeader = False
            End If

            prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)
            ' Prints every row up to, but not including, the grand-total row, which is left for
            ' the grand-total section.
            Do While (iRR < Grid.Rows - 1)
                iCC = Grid.FixedCols() - 1

                Do While iCC < Grid.Cols
                    If Mid(Grid.TextMatrix(4, iCC), 1, 1) = "S" Then
                        AligmentPara = prnObj.LeftAline
                    Else
                        AligmentPara = prnObj.RightAline
                    End If

                    prnObj.PrintField(e, Trim(Grid.TextMatrix(iRR, iCC)), Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, AligmentPara, MyFont, System.Drawing.Brushes.Black)

                    ' Every printed row of a "Y" column is added, except TOT rows, whose months are already counted.
                    If Trim(Grid.TextMatrix(1, iCC)) = "Y" And Trim(Grid.TextMatrix(iRR, 1)) <> "TOT" Then
                        PGTot(iCC) = PGTot(iCC) + DeformatNum(Grid.TextMatrix(iRR, iCC))
                    End If

                    iCC = iCC + 1
                Loop
                prnObj.NewLine(5)

                YCo_ordinate = prnObj.CurLine
                ' After each row, a rule is drawn under it and vertical rules run from the
                ' previous row's bottom to this row's bottom.
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                iCC = Grid.FixedCols() - 1

                VLine_X = LeftMarg
                VLine_Y2 = prnObj.CurLine

                e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)

                Do While iCC < Grid.Cols - 1
                    VLine_X = VLine_X + Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                    e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)

                    iCC = iCC + 1
                Loop

                e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)
                VLine_Y1 = VLine_Y2

                YCo_ordinate = prnObj.CurLine

                '*** Check if the next line can be accorodated in the current page
                If (YCo_ordinate + HeightOfNextLine) > e.MarginBounds.Bottom Then

                    '*******************************************************************************
                    '*** This portion is added to get the page total at the bootom of the page when
                    '*** the page gets over.

                    If chkPageTot.Checked = True Then
                        ' The page-total row shows PGTot under each "Y" column, and the label in
                        ' column FixedCols unless that column is itself totalled. Only the outer
                        ' rules are drawn for this row.
                        MyTempFont = Nothing
                        MyTempFont = New Font(NormalFontFace, NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)

                        iCC = Grid.FixedCols() - 1
                        Do While (iCC < Grid.Cols())
                            If Trim(Grid.TextMatrix(1, iCC)) = "Y" Then
                                prnObj.PrintField(e, FormatNum(PGTot(iCC), 2), Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, prnObj.RightAline, MyTempFont, System.Drawing.Brushes.Black)
                            ElseIf iCC = Grid.FixedCols Then
                                prnObj.PrintField(e, "Page Total:-> ", Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, prnObj.RightAline, MyTempFont, System.Drawing.Brushes.Black)
                            Else
                                prnObj.PrintField(e, " ", Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, prnObj.RightAline, MyTempFont, System.Drawing.Brushes.Black)
                            End If
                            iCC = iCC + 1
                        Loop
                        prnObj.NewLine(5)
                        VLine_X = LeftMarg
                        VLine_Y2 = prnObj.CurLine
                        e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)
                        e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)
                        VLine_Y1 = VLine_Y2

                        YCo_ordinate = prnObj.CurLine
                        e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                    End If
                    '*******************************************************************************

                    IsPageHeader = True
                    ' HasMorePages together with IsPageHeader makes the next call begin with a
                    ' fresh header. iRR is advanced first because the current row has already been
                    ' printed.
                    e.HasMorePages = True

                    YCo_ordinate = e.MarginBounds.Top()
                    Page = Page + 1

                    iRR = iRR + 1
                    Exit Sub
                End If

                iRR = iRR + 1
            Loop

            ' After the last body row, the final page total is printed the same way.
            If chkPageTot.Checked = True Then
                MyTempFont = Nothing
                MyTempFont = New Font(NormalFontFace, NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)

                iCC = Grid.FixedCols() - 1
                Do While (iCC < Grid.Cols())
                    If Trim(Grid.TextMatrix(1, iCC)) = "Y" Then
                        prnObj.PrintField(e, FormatNum(PGTot(iCC), 2), Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, prnObj.RightAline, MyTempFont, System.Drawing.Brushes.Black)
                    ElseIf iCC = Grid.FixedCols Then
                        prnObj.PrintField(e, "Page Total:-> ", Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, prnObj.RightAline, MyTempFont, System.Drawing.Brushes.Black)
                    Else
                        prnObj.PrintField(e, " ", Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, prnObj.RightAline, MyTempFont, System.Drawing.Brushes.Black)
                    End If
                    iCC = iCC + 1
                Loop
                prnObj.NewLine(5)
                VLine_X = LeftMarg
                VLine_Y2 = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)
                e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)
                VLine_Y1 = VLine_Y2

                YCo_ordinate = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
            End If

            If chkGradTot.Checked = True Then
                '------ PRINT THE GRAND TOTAL -------------------------------------------------
                MyTempFont = Nothing
                MyTempFont = New Font(NormalFontFace, NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)

                ' At this point iRR is the grand-total row, so this loop prints that single row,
                ' bold and right-aligned, with two line advances. The page-break test also
                ' requires another row to remain, so the last row never forces an empty page.
                Do While (iRR < Grid.Rows)
                    iCC = Grid.FixedCols() - 1

                    Do While iCC < Grid.Cols
                        prnObj.PrintField(e, Trim(Grid.TextMatrix(iRR, iCC)), Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, prnObj.RightAline, MyTempFont, System.Drawing.Brushes.Black)
                        iCC = iCC + 1
                    Loop
                    prnObj.NewLine(5)
                    prnObj.NewLine(5)
                    VLine_X = LeftMarg
                    VLine_Y2 = prnObj.CurLine

                    e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)
                    e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)
                    VLine_Y1 = VLine_Y2

                    YCo_ordinate = prnObj.CurLine
                    '   *** Check if the next line can be accorodated in the current page
                    If (YCo_ordinate + HeightOfNextLine) > e.MarginBounds.Bottom AndAlso iRR + 1 < Grid.Rows Then
                        IsPageHeader = True
                        e.HasMorePages = True

                        YCo_ordinate = e.MarginBounds.Top()
                        Page = Page + 1

                        Exit Sub
                    End If
                    iRR = iRR + 1
                Loop

                MyTempFont = Nothing
            End If

            e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            MyTempFont = Nothing
            MyTempFont = New Font(NormalFontFace, NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)

            prnObj.NewLine(5)
            MyTempFont = Nothing

            YCo_ordinate = prnObj.CurLine

            ' A finished run resets the flags so that a later print or preview starts again from
            ' the report header.
            IsReportHeader = True
            IsPageHeader = True
            MyConnG.Close()
            RepSection = 2
        End If

        ' These lines run after a finished run and whenever RepSection is not 1, leaving the
        ' handler ready for the next job.
        IsReportHeader = True
        IsPageHeader = True
        RepSection = 1
        MyConnG.Close()
    End Sub

    ''' <summary>
    ''' Prepares state for a print or preview and draws nothing itself. It resets the section flags,
    ''' resizes PGTot to Grid.Cols + 1 slots so that every column index fits, and loads the width
    ''' ratio and the normal font size and face from print setup, using Verdana when the face is
    ''' blank. PD_PrintPage checks permissions again on its own.
    ''' </summary>
    Private Sub PrintReport()
        If Perm.Print <> "Y" Then
            MsgBox("You are not authorised to print Month Wise Pay Bill.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly + MsgBoxStyle.DefaultButton1)
            Exit Sub
        End If

        IsReportHeader = True
        IsPageHeader = True
        IsReportFooter = False
        IsPageFooter = False
        RepSection = 1

        ReDim PGTot(Grid.Cols())

        strPrintSetupSource = "Pay Bill Month Wise Detail Report"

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
    ''' Opens the report setup dialog for the same source key that PrintReport reads from.
    ''' </summary>
    Private Sub cmdSetup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSetup.Click
        Dim obj As New frmReportSetupDialog
        obj.strSource = "Pay Bill Month Wise Detail Report"
        obj.ShowDialog()
        obj = Nothing
    End Sub

    ''' <summary>
    ''' Shows the shared employee dialog; the ticks in its column 4 decide which employees SetGrid
    ''' includes.
    ''' </summary>
    Private Sub cmdSelectEmp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSelectEmp.Click
        frmObjEmpList.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shows the shared pay head dialog; the ticks in its column 5 decide which heads become
    ''' columns.
    ''' </summary>
    Private Sub cmdColumnSetting_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdColumnSetting.Click
        frmObjPHHeads.ShowDialog()
    End Sub

    ''' <summary>
    ''' Loads the employee dialog with each distinct employee found on pay bill records in the
    ''' range. Both sides are compared as the first day of their month, so the day chosen in each
    ''' picker does not matter. Trim removes the leading space that Str gives positive numbers, and
    ''' the literals are built from date parts only.
    ''' </summary>
    Private Sub RefreshEmpList()
        Dim strSQL As String

        strSQL = "Select Distinct EmpID " & _
                     "From PS_PayBillEmpDetails Where " & _
                         " Cast(Str(P_Year)+'-'+Str(P_Mon)+'-'+'1' As datetime) Between '" & Trim(Str(dtFrom.Value.Year)) & "-" & Trim(Str(dtFrom.Value.Month)) & "-1' And '" & Trim(Str(dtTo.Value.Year)) & "-" & Trim(Str(dtTo.Value.Month)) & "-1'"

        frmObjEmpList.SqlStatement = strSQL
        frmObjEmpList.RefreshData()
    End Sub

    ''' <summary>
    ''' Loads the pay heads of every pay bill that has a month in the range, compared the same way
    ''' as in RefreshEmpList.
    ''' </summary>
    Private Sub RefreshPHList()
        Dim strSQL As String

        strSQL = "Select PayHeadID,PH_Title,PH_SeqNo,IsPrintHeadTotal,ColumnWidth,IsPrintInPayBill,PHHeadType,Expression " & _
                 "From PS_PayBillHeadDetails Where PayBillID In(Select Distinct PayBillID " & _
                     "From PS_PayBillDetails Where " & _
                         " Cast(Str(P_Year)+'-'+Str(P_Mon)+'-'+'1' As datetime) Between '" & Trim(Str(dtFrom.Value.Year)) & "-" & Trim(Str(dtFrom.Value.Month)) & "-1' And '" & Trim(Str(dtTo.Value.Year)) & "-" & Trim(Str(dtTo.Value.Month)) & "-1')"

        frmObjPHHeads.SqlStatement = strSQL
        frmObjPHHeads.RefreshData()
    End Sub

    ''' <summary>
    ''' Leaving either picker rebuilds the subtitle and both dialog lists for the new range.
    ''' </summary>
    Private Sub dtFrom_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtFrom.LostFocus
        txtTitleLine2.Text = "From " & Format(dtFrom.Value, "MMM-yyyy") & " To " & Format(dtTo.Value, "MMM-yyyy")

        RefreshEmpList()
        RefreshPHList()
    End Sub

    Private Sub dtTo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtTo.LostFocus
        txtTitleLine2.Text = "From " & Format(dtFrom.Value, "MMM-yyyy") & " To " & Format(dtTo.Value, "MMM-yyyy")

        RefreshEmpList()
        RefreshPHList()
    End Sub

    ''' <summary>
    ''' Page setup is applied to PD under the shared source key.
    ''' </summary>
    Private Sub cmdPageSetting_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPageSetting.Click
        Dim strSource As String
        Dim ps As IntactPrinting.IntactPrinterSetup

        strSource = "Pay Bill Month Wise Detail Report"

        ps = New IntactPrinting.IntactPrinterSetup(strSource, PD)
        ps.ShowPageSetupDialog()
    End Sub

    Private Sub cmdPrintReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrintReport.Click
        Dim strSource As String
        Dim ps As IntactPrinting.IntactPrinterSetup

        ' Whole dates are compared, so a To date earlier than the From date within the same month
        ' is refused, even though only months are used afterwards.
        If dtTo.Value < dtFrom.Value Then
            MsgBox("Invalid Date Range.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly + MsgBoxStyle.DefaultButton1)
            dtTo.Focus()
            Exit Sub
        End If

        FromMonth = DateAndTime.Month(dtFrom.Value)
        FromYear = DateAndTime.Year(dtFrom.Value)

        ToMonth = DateAndTime.Month(dtTo.Value)
        ToYear = DateAndTime.Year(dtTo.Value)

        ' SetGrid only reports an empty selection; this test is what stops the run.
        SetGrid()
        If Grid.Cols <= Grid.FixedCols Or Grid.Rows <= Grid.FixedRows Then
            Exit Sub
        End If
        FillGridByOldData()
        CalculateColumnTotal()

        ' PrintReport must run before the dialog so that PD_PrintPage starts from the report
        ' header with the right sizes and fonts.
        PrintReport()

        strSource = "Pay Bill Month Wise Detail Report"

        ps = New IntactPrinting.IntactPrinterSetup(strSource, PD)
        ps.ShowPrintDialog()
    End Sub

    ''' <summary>
    ''' Same preparation as cmdPrintReport_Click, ending in the preview dialog instead of the print
    ''' dialog.
    ''' </summary>
    Private Sub cmdPrintPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrintPreview.Click
        Dim strSource As String
        Dim ps As IntactPrinting.IntactPrinterSetup

        If dtTo.Value < dtFrom.Value Then
            MsgBox("Invalid Date Range.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly + MsgBoxStyle.DefaultButton1)
            dtTo.Focus()
            Exit Sub
        End If

        FromMonth = DateAndTime.Month(dtFrom.Value)
        FromYear = DateAndTime.Year(dtFrom.Value)

        ToMonth = DateAndTime.Month(dtTo.Value)
        ToYear = DateAndTime.Year(dtTo.Value)

        SetGrid()
        If Grid.Cols <= Grid.FixedCols Or Grid.Rows <= Grid.FixedRows Then
            Exit Sub
        End If
        FillGridByOldData()
        CalculateColumnTotal()

        PrintReport()

        strSource = "Pay Bill Month Wise Detail Report"

        ps = New IntactPrinting.IntactPrinterSetup(strSource, PD)
        ps.ShowPrintPreviewDialog()
    End Sub

    ''' <summary>
    ''' Exports the grid to a new Excel workbook instead of printing it.
    ''' </summary>
    Private Sub cmdSend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSend.Click
        If Perm.Display <> "Y" Or Perm.Print <> "Y" Then
            MsgBox("You are not authorised to show this report.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly + MsgBoxStyle.DefaultButton1)
            Exit Sub
        End If

        If dtTo.Value < dtFrom.Value Then
            MsgBox("Invalid Date Range.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly + MsgBoxStyle.DefaultButton1)
            dtTo.Focus()
            Exit Sub
        End If

        ' The wait window covers only the grid build, and it is hidden on both the early-exit path
        ' and the normal path.
        ShowWaitWindow()

        FromMonth = DateAndTime.Month(dtFrom.Value)
        FromYear = DateAndTime.Year(dtFrom.Value)

        ToMonth = DateAndTime.Month(dtTo.Value)
        ToYear = DateAndTime.Year(dtTo.Value)

        SetGrid()
        If Grid.Cols <= Grid.FixedCols Or Grid.Rows <= Grid.FixedRows Then
            HideWaitWindow()
            Exit Sub
        End If
        FillGridByOldData()
        CalculateColumnTotal()
        HideWaitWindow()

        Dim ObjXL As Excel.Application = New Excel.Application
        Dim MyConnXL As Object = New OleDbConnection
        Dim cmdXL As OleDbCommand
        Dim drXL As OleDbDataReader = Nothing
        Dim iAC As Integer
        Dim iRecordCount As Long

        ' This connection is used only to read PS_Employee rows for the employee-detail columns.
        MyConnXL.ConnectionString = ConString
        MyConnXL.Open()
        Try

        ObjXL.Caption = "Pay Bill Month Wise Detail Report"
        ObjXL.Workbooks.Add()

        ObjXL.Cells.Range("A1").Value = txtTitleLine1.Text
        ObjXL.Cells.Range("A2").Value = txtTitleLine2.Text

        ' Export starts at the employee ID column, FixedCols - 1. iAC is the character code of the
        ' sheet column, 65 being A, and is passed to ExcelCol to build each cell address.
        iCC = Grid.FixedCols - 1
        iAC = 65

        ' Row 3 holds the captions, below the two title rows.
        iRecordCount = 3

        Do While iCC < Grid.Cols
            ' At codes 67-77 the 11 employee-detail captions fill that span before the grid column
            ' reached at that point. The data loop below must advance iAC by the same 11 so values
            ' stay under their captions.
            If iAC >= 67 And iAC <= 77 Then
                ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Value = "Employee ID"
                iAC = iAC + 1
                ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Value = "Category"
                iAC = iAC + 1
                ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Value = " Address"
                iAC = iAC + 1
                ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Value = "City"
                iAC = iAC + 1
                ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Value = "State"
                iAC = iAC + 1
                ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Value = "Contact No.-1"
                iAC = iAC + 1
                ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Value = "Contact No.-2"
                iAC = iAC + 1
                ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Value = "Date of Birth"
                iAC = iAC + 1
                ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Value = "Date of Joining"
                iAC = iAC + 1
                ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Value = "Date of Retirement"
                iAC = iAC + 1
                ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Value = "PAN No."
                iAC = iAC + 1
            End If
            ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Value = Trim(Grid.TextMatrix(Grid.FixedRows - 1, iCC))
            iCC = iCC + 1
            iAC = iAC + 1
        Loop

        ' The title rows are bold and merged from A to the last written column, iAC - 1.
        ObjXL.Cells.Range("A1:" & ExcelCol(iAC - 1).Trim & "3").Font.Bold = True
        ObjXL.Cells.Range("A1:" & ExcelCol(iAC - 1).Trim & "1").Merge()
        ObjXL.Cells.Range("A2:" & ExcelCol(iAC - 1).Trim & "2").Merge()
        ObjXL.Cells.Range("A1:" & ExcelCol(iAC - 1).Trim & "1").Font.Size = 16
        ObjXL.Cells.Range("A2:" & ExcelCol(iAC - 1).Trim & "2").Font.Size = 14
        ObjXL.Cells.Range("A1:" & ExcelCol(iAC - 1).Trim & "2").HorizontalAlignment = 3

        ' Captions from column C onward are rotated 90 degrees; columns A and B get fixed widths
        ' below.
        ObjXL.Cells.Range("C3:" & ExcelCol(iAC - 1).Trim() & "3").Orientation = 90
        ObjXL.Cells.Range("C3:" & ExcelCol(iAC - 1).Trim() & "3").HorizontalAlignment = 3
        ObjXL.Cells.Range("A3").ColumnWidth = 15
        ObjXL.Cells.Range("B3").ColumnWidth = 24

        iRecordCount = iRecordCount + 1
        ' Data starts on sheet row 4 and covers every grid row from the first data row through the
        ' grand-total row.
        iRR = Grid.FixedRows

        Do While iRR < Grid.Rows
            iCC = Grid.FixedCols - 1
            iAC = 65
            Do While iCC < Grid.Cols
                If iAC >= 67 And iAC <= 77 Then
                    ' Only rows with a serial number, which is the first row of each employee
                    ' block, get employee details. The ID comes from grid column 4 and is passed
                    ' as a query parameter.
                    If Trim(Grid.TextMatrix(iRR, 5)) <> "" Then
                        cmdXL = New OleDbCommand("Select  Emp_ID,Category,Address,City,State,Contact_No1,Contact_No2,DOB,DOJ,DOR,PAN_No From PS_Employee Where Emp_ID=?", MyConnXL)
                        cmdXL.Parameters.AddWithValue("@EmpID", Trim(Grid.TextMatrix(iRR, 4)))
                        drXL = cmdXL.ExecuteReader()
                        If drXL.Read Then
                            ' Fields are written in caption order. After the eleventh write iAC is
                            ' 77, and the step after this block makes it 78.
                            ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Value = drXL.GetInt64(0)
                            iAC = iAC + 1
                            ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Value = Trim(drXL.GetString(1))
                            iAC = iAC + 1
                            ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Value = ReaderText(drXL, 2)
                            iAC = iAC + 1
                            ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Value = Trim(drXL.GetString(3))
                            iAC = iAC + 1
                            ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Value = Trim(drXL.GetString(4))
                            iAC = iAC + 1
                            ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Value = ReaderText(drXL, 5)
                            iAC = iAC + 1
                            ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Value = ReaderText(drXL, 6)
                            iAC = iAC + 1
                            ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Value = ReaderDate(drXL, 7)
                            iAC = iAC + 1
                            ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Value = ReaderDate(drXL, 8)
                            iAC = iAC + 1
                            ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Value = ReaderDate(drXL, 9)
                            iAC = iAC + 1
                            ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Value = Trim(drXL.GetString(10))
                        Else
                            ' With no matching employee the 11 cells stay blank, and iAC ends at
                            ' 67 + 10 + 1 = 78, the same as for a filled row.
                            iAC = iAC + 10
                        End If

                        drXL.Close()
                        cmdXL = Nothing
                        drXL = Nothing
                    Else
                        ' Together with the step after this block, this skips the same 11
                        ' columns that a filled row would use.
                        iAC = iAC + 10
                    End If
                    iAC = iAC + 1
                End If
                ' Cells of the text types "S__", "SB_" and "SMN" are written as text. Other
                ' non-blank cells are written as numbers with two decimals and thousands
                ' separators.
                If Trim(Grid.TextMatrix(4, iCC)) = "S__" Or Trim(Grid.TextMatrix(4, iCC)) = "SB_" Or Trim(Grid.TextMatrix(4, iCC)) = "SMN" Then
                    ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Value = Trim(Grid.TextMatrix(iRR, iCC))
                Else
                    If Trim(Grid.TextMatrix(iRR, iCC)) <> "" Then
                        ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Value = DeformatNum(Trim(Grid.TextMatrix(iRR, iCC)))
                        ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).NumberFormat = "#,##0.00"
                    End If
                End If
                ' TOT rows are bold so that each employee's total stands out.
                If (Trim(Grid.TextMatrix(iRR, 1)) = "TOT") Then
                    ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Font.Bold = True
                Else
                    ObjXL.Cells.Range(ExcelCol(iAC).Trim & iRecordCount.ToString.Trim).Font.Bold = False
                End If
                iAC = iAC + 1
                iCC = iCC + 1
            Loop

            iRR = iRR + 1
            iRecordCount = iRecordCount + 1
        Loop

        MyConnXL.Close()

        ' iRecordCount was stepped past the last data row, hence the - 1.
        ObjXL.Cells.Range("A3:" & ExcelCol(iAC - 1).Trim & (iRecordCount - 1)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
        ' The workbook is left open and visible for the user; the code does not save it or close
        ' Excel.
        ObjXL.Visible = True
        Finally
            ' Closes a reader left open by an exception, and closes the connection on every path.
            If drXL IsNot Nothing Then drXL.Close()
            MyConnXL.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Row and column cursors shared by PD_PrintPage and cmdSend_Click. iRR must keep its value
    ''' between PrintPage calls so that a page break resumes at the right row.
    ''' </summary>
    Private iRR, iCC As Integer
    ''' <summary>
    ''' Selection dialogs created in Load; SetGrid reads their grids directly.
    ''' </summary>
    Private frmObjEmpList As frmEmployeeList
    Private frmObjPHHeads As frmColumnSetting

End Class
