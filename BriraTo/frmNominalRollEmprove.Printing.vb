' Prints a nominal roll over several pages from the PrintDocument PrintPage event. It prints the
' student rows of Grid, then category totals from GridCat, then subject totals from GridSubject.
' The framework calls the handler once per page, so progress is kept in form fields: RepSection
' picks the table, IsReportHeader and IsPageHeader flag setup still owed, iRR holds the next row
' and YCo_ordinate holds the pen position. Setting e.HasMorePages and exiting makes the next call
' resume there. In each grid, row 2 gives column widths and row 1 a type letter, while prnObj lays
' out cells and tracks the current line.
#Region " IMPORTS "

Imports System.Drawing.Printing

#End Region

Partial Public Class frmNominalRollEmprove
    Inherits System.Windows.Forms.Form

#Region " Printing - Nominal Roll "

    ''' <summary>
    ''' Handles one page per call. It expects RepSection = 1 and both header flags True at the start
    ''' of a print run. The final statement restores that state once all sections are done, so a
    ''' later print starts again from the roll's first page.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage

        ' Section 1 is the student roll from Grid, with the institution header at the top of each
        ' page.
        If RepSection = 1 Then
            ' The permission check runs on every call made while in this section. Leaving without
            ' setting e.HasMorePages ends the print run after this page.
            If Perm.Print <> "Y" Then
                MsgBox("You are not authorised to print nominal role.", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' One-time setup for the section: the font whose height drives the page-break test,
            ' the margins, the first data row, the page counter and the total table width.
            If IsReportHeader Then
                MyFont = Nothing
                MyFont = New Font("Verdana", NormalFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
                HeightOfNextLine = MyFont.GetHeight(e.Graphics)
                YCo_ordinate = e.MarginBounds.Top
                LeftMarg = e.MarginBounds.Left
                Page = 1
                ' Data starts at the first non-fixed row; row FixedRows - 1 supplies the column
                ' headings.
                iRR = Grid.FixedRows
                ' Columns are scanned from the last fixed column, so that column is printed as
                ' well.
                iCC = Grid.FixedCols - 1
                VLine_XL = LeftMarg
                ' Builds the right edge of the table. Each column with a positive width in row 2
                ' adds width / PrnPixelRatioX plus a 5-unit gap. A zero or non-numeric width (Val
                ' gives 0) hides the column here and in every later loop. Example: LeftMarg 50,
                ' widths 1500 and 3000, ratio 15 gives 50 + 105 + 205 = 360, plus 3 = 363.
                While iCC < Grid.Cols
                    If Val(Grid.get_TextMatrix(2, iCC)) > 0 Then
                        VLine_XL = VLine_XL + Val(Trim(Grid.get_TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                    End If
                    iCC = iCC + 1
                End While
                VLine_XL += 3
                IsReportHeader = False
            End If
            ' Page header, drawn when the section starts and again after every page break in it.
            If IsPageHeader Then
                If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
                MyTempFont = New Font("Verdana", NormalFontSize + 6, FontStyle.Bold, GraphicsUnit.Pixel)
                ' Each headline is drawn in a full-width rectangle at the current Y, and Y moves
                ' down by the font height after each one.
                e.Graphics.DrawString(Trim(UCase(DatabaseLibrary.GetUniversityName(cmbCourseCode.Text))), MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
                e.Graphics.DrawString(Trim(CommonLibrary.G__COMPANYNAME) & ", " & Trim(CommonLibrary.G__COMPANYADDRESSLINE1) & ", " & Trim(CommonLibrary.G__COMPANYADDRESSLINE2), MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("Session: " & DatabaseLibrary.GetSessionDesciption(SessionCode), MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                ' This uses the same rectangle as the session line but is right-aligned, so the
                ' page number sits at the right end of that line. Y only advances afterwards.
                e.Graphics.DrawString("Page : " & Page, MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), RightAline)
                YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
                ' Semester courses show the semester as a Roman numeral, and CByte throws unless
                ' cmbSemester.Text is a whole number from 0 to 255. Other courses show the part
                ' from CmbCPart instead.
                If Trim(DatabaseLibrary.IsSemesterSystem(cmbCourseCode.Text)) = "Y" Then
                    e.Graphics.DrawString("NOMINAL ROLL OF " & Trim(DatabaseLibrary.GetCourseDescToCourseCode(cmbCourseCode.Text)) & " Sem.-" & Trim(CommonLibrary.getRomanNumber(CByte(cmbSemester.Text))), MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), LeftAline)
                Else
                    e.Graphics.DrawString("NOMINAL ROLL OF " & Trim(DatabaseLibrary.GetCourseDescToCourseCode(cmbCourseCode.Text)) & " " & Trim(CmbCPart.Text), MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), LeftAline)
                End If
                ' Student status is printed right-aligned on the same line as the left-aligned
                ' title.
                e.Graphics.DrawString(Trim(strStudStatusForPrint), MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), RightAline)
                YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
                If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
                MyTempFont = New Font(NormalFontFace, NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)
                ' VLine_Y1 marks the top of the heading row, where the vertical rules begin.
                VLine_Y1 = YCo_ordinate
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
                ' prnObj takes over cell layout from here, starting 5 units inside the left margin
                ' so text clears the left border.
                prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)
                iCC = Grid.FixedCols - 1
                While iCC < Grid.Cols
                    If Val(Grid.get_TextMatrix(2, iCC)) > 0 Then
                        ' A row-1 type letter of "S" selects alignment code 1; any other value
                        ' selects code 3 for PrintField.
                        If Mid(Grid.get_TextMatrix(1, iCC), 1, 1) = "S" Then
                            AligmentPara = 1
                        Else
                            AligmentPara = 3
                        End If
                        ' The width passed here matches the one summed into VLine_XL, so the
                        ' headings line up with the rules.
                        prnObj.PrintField(e, Trim(Grid.get_TextMatrix(Grid.FixedRows - 1, iCC)), Val(Trim(Grid.get_TextMatrix(2, iCC)) / PrnPixelRatioX), 5, AligmentPara, MyTempFont, Brushes.Black)
                    End If
                    iCC = iCC + 1
                End While
                prnObj.NewLine(20)
                iCC = Grid.FixedCols - 1
                VLine_X = LeftMarg
                ' After the heading row, CurLine gives its bottom edge, and the vertical rules
                ' span from VLine_Y1 down to there.
                VLine_Y2 = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)
                ' Separators stop before the last grid column, because its separator would fall on
                ' VLine_XL, which is drawn next as the right border. Continuing the example, the
                ' single separator is at 50 + 105 + 3 = 158 and the right border at 363.
                While iCC < Grid.Cols - 1
                    If Val(Grid.get_TextMatrix(2, iCC)) > 0 Then
                        VLine_X = VLine_X + Val(Trim(Grid.get_TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                        e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)
                    End If
                    iCC = iCC + 1
                End While
                e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)
                ' The next row's rules start where these end, which keeps the rules continuous
                ' down the page.
                VLine_Y1 = VLine_Y2
                YCo_ordinate = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
                ' Data rows use the regular weight, while the headings are bold.
                MyTempFont = New Font(NormalFontFace, NormalFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
                IsPageHeader = False
            End If
            ' Prints rows from iRR onward. iRR survives between calls, so after a page break this
            ' continues with the next unprinted row.
            While iRR < Grid.Rows
                iCC = Grid.FixedCols - 1
                While iCC < Grid.Cols
                    If Val(Grid.get_TextMatrix(2, iCC)) > 0 Then
                        If Mid(Grid.get_TextMatrix(1, iCC), 1, 1) = "S" Then
                            AligmentPara = 1
                        Else
                            AligmentPara = 3
                        End If
                        prnObj.PrintField(e, Trim(Grid.get_TextMatrix(iRR, iCC)), Val(Trim(Grid.get_TextMatrix(2, iCC)) / PrnPixelRatioX), 5, AligmentPara, MyTempFont, Brushes.Black)
                    End If
                    iCC = iCC + 1
                End While
                prnObj.NewLine(20)
                iCC = Grid.FixedCols - 1
                VLine_X = LeftMarg
                ' Row rules stop 10 units above CurLine, and the rule under the row is drawn at
                ' that same height, so each row box closes where its rules end.
                VLine_Y2 = prnObj.CurLine - 10
                e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)
                While iCC < Grid.Cols - 1
                    If Val(Grid.get_TextMatrix(2, iCC)) > 0 Then
                        VLine_X = VLine_X + Val(Trim(Grid.get_TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                        e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)
                    End If
                    iCC = iCC + 1
                End While
                e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)
                VLine_Y1 = VLine_Y2
                YCo_ordinate = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate - 10, VLine_XL, YCo_ordinate - 10)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                YCo_ordinate = prnObj.CurLine
                ' Page-break test: if one more MyFont line would cross the bottom margin, the page
                ' ends here. Example: bottom 1050, CurLine 1030, line height 22 gives 1052 > 1050,
                ' so the next row goes on a new page.
                If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                    IsPageHeader = True
                    e.HasMorePages = True
                    YCo_ordinate = e.MarginBounds.Top
                    Page = Page + 1
                    ' The row just printed is counted before leaving, so the next page starts with
                    ' the following row. IsPageHeader True makes that page redraw the header
                    ' first.
                    iRR = iRR + 1
                    Exit Sub
                End If
                iRR = iRR + 1
            End While
            MyTempFont = Nothing
            MyTempFont = New Font("Verdana", NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)
            MyTempFont = Nothing
            ' With all rows done, the category block continues from the roll's last line unless a
            ' fresh page is chosen below.
            YCo_ordinate = prnObj.CurLine
            ' Resetting both flags makes section 2 run its own setup and heading.
            IsReportHeader = True
            IsPageHeader = True
            RepSection = 2
            IsPageHeader = True
            ' When checked, the totals start on a fresh page. They then start at the top margin,
            ' so the category block redraws the institution header.
            If chkNextPage.Checked Then
                e.HasMorePages = True
                YCo_ordinate = e.MarginBounds.Top
                Page = Page + 1
                Exit Sub
            End If
        End If

        ' Section 2 holds the category totals from GridCat. It runs in the same call when the roll
        ' finishes on the page, or on the next call after a fresh page.
        If RepSection = 2 Then
            If IsReportHeader Then
                MyFont = Nothing
                ' This bold font sets both the category row text and HeightOfNextLine for this
                ' section's page-break test.
                MyFont = New Font("Verdana", NormalFontSize + 2, FontStyle.Bold, GraphicsUnit.Pixel)
                HeightOfNextLine = MyFont.GetHeight(e.Graphics)
                ' LeftMarg returns to the page margin, and VLine_XL becomes the category table's
                ' right edge, which section 3 then uses to place its own table.
                LeftMarg = e.MarginBounds.Left
                iRR = GridCat.FixedRows
                iCC = GridCat.FixedCols - 1
                VLine_XL = LeftMarg
                While iCC < GridCat.Cols
                    If Val(GridCat.get_TextMatrix(2, iCC)) > 0 Then
                        VLine_XL = VLine_XL + Val(Trim(GridCat.get_TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                    End If
                    iCC = iCC + 1
                End While
                VLine_XL += 3
                IsReportHeader = False
            End If
            If IsPageHeader Then
                ' Below the roll the category block follows it directly. At the top of a page it
                ' first repeats the institution and course header.
                If YCo_ordinate = e.MarginBounds.Top Then
                    If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
                    MyTempFont = New Font("Verdana", NormalFontSize + 6, FontStyle.Bold, GraphicsUnit.Pixel)
                    e.Graphics.DrawString(Trim(UCase(DatabaseLibrary.GetUniversityName(cmbCourseCode.Text))), MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                    YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
                    e.Graphics.DrawString(Trim(CommonLibrary.G__COMPANYNAME) & ", " & Trim(CommonLibrary.G__COMPANYADDRESSLINE1) & ", " & Trim(CommonLibrary.G__COMPANYADDRESSLINE2), MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                    YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
                    e.Graphics.DrawString("Session: " & DatabaseLibrary.GetSessionDesciption(SessionCode), MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                    e.Graphics.DrawString("Page : " & Page, MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), RightAline)
                    YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
                    If Trim(DatabaseLibrary.IsSemesterSystem(cmbCourseCode.Text)) = "Y" Then
                        e.Graphics.DrawString("NOMINAL ROLL OF " & Trim(DatabaseLibrary.GetCourseDescToCourseCode(cmbCourseCode.Text)) & " Sem.-" & Trim(CommonLibrary.getRomanNumber(CByte(cmbSemester.Text))), MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), LeftAline)
                    Else
                        e.Graphics.DrawString("NOMINAL ROLL OF " & Trim(DatabaseLibrary.GetCourseDescToCourseCode(cmbCourseCode.Text)) & " " & Trim(CmbCPart.Text), MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), LeftAline)
                    End If
                    e.Graphics.DrawString(Trim(strStudStatusForPrint), MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), RightAline)
                    YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
                    ' This rule spans the whole printable width, not only the table's VLine_XL.
                    e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, LeftMarg + e.MarginBounds.Width, YCo_ordinate)
                    YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
                End If
                If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
                MyTempFont = New Font("Verdana", NormalFontSize + 2, FontStyle.Bold, GraphicsUnit.Pixel)
                ' tmpCurY keeps the Y of the "Category Wise Total" heading on this page so the
                ' subject table can start level with it.
                tmpCurY = CInt(YCo_ordinate)
                e.Graphics.DrawString("Category Wise Total :-", MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), LeftAline)
                YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
                VLine_Y1 = YCo_ordinate
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
                prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)
                iCC = GridCat.FixedCols - 1
                While iCC < GridCat.Cols
                    If Val(GridCat.get_TextMatrix(2, iCC)) > 0 Then
                        If Mid(GridCat.get_TextMatrix(1, iCC), 1, 1) = "S" Then
                            AligmentPara = 1
                        Else
                            AligmentPara = 3
                        End If
                        ' The heading, width and alignment rules are the same as for the roll
                        ' table, applied to GridCat.
                        prnObj.PrintField(e, Trim(GridCat.get_TextMatrix(GridCat.FixedRows - 1, iCC)), Val(Trim(GridCat.get_TextMatrix(2, iCC)) / PrnPixelRatioX), 5, AligmentPara, MyTempFont, Brushes.Black)
                    End If
                    iCC = iCC + 1
                End While
                prnObj.NewLine(20)
                iCC = GridCat.FixedCols - 1
                VLine_X = LeftMarg
                VLine_Y2 = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)
                While iCC < GridCat.Cols - 1
                    If Val(GridCat.get_TextMatrix(2, iCC)) > 0 Then
                        VLine_X = VLine_X + Val(Trim(GridCat.get_TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                        e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)
                    End If
                    iCC = iCC + 1
                End While
                e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)
                VLine_Y1 = VLine_Y2
                YCo_ordinate = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
                MyTempFont = New Font("Verdana", NormalFontSize + 2, FontStyle.Bold, GraphicsUnit.Pixel)
                IsPageHeader = False
            End If
            ' Resumes from iRR, which starts at GridCat.FixedRows and survives page breaks the
            ' same way as in the roll.
            While iRR < GridCat.Rows
                iCC = GridCat.FixedCols - 1
                While iCC < GridCat.Cols
                    If Val(GridCat.get_TextMatrix(2, iCC)) > 0 Then
                        If Mid(GridCat.get_TextMatrix(1, iCC), 1, 1) = "S" Then
                            AligmentPara = 1
                        Else
                            AligmentPara = 3
                        End If
                        ' Category rows print in MyFont, which is bold, rather than MyTempFont.
                        prnObj.PrintField(e, Trim(GridCat.get_TextMatrix(iRR, iCC)), Val(Trim(GridCat.get_TextMatrix(2, iCC)) / PrnPixelRatioX), 5, AligmentPara, MyFont, Brushes.Black)
                    End If
                    iCC = iCC + 1
                End While
                prnObj.NewLine(20)
                iCC = GridCat.FixedCols - 1
                VLine_X = LeftMarg
                VLine_Y2 = prnObj.CurLine - 10
                e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)
                While iCC < GridCat.Cols - 1
                    If Val(GridCat.get_TextMatrix(2, iCC)) > 0 Then
                        VLine_X = VLine_X + Val(Trim(GridCat.get_TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                        e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)
                    End If
                    iCC = iCC + 1
                End While
                e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)
                VLine_Y1 = VLine_Y2
                YCo_ordinate = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate - 10, VLine_XL, YCo_ordinate - 10)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                YCo_ordinate = prnObj.CurLine
                ' Same page-break test as the roll. After a break YCo_ordinate equals the top
                ' margin, so the next call repeats the institution header above the category
                ' heading.
                If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                    IsPageHeader = True
                    e.HasMorePages = True
                    YCo_ordinate = e.MarginBounds.Top
                    Page = Page + 1
                    iRR = iRR + 1
                    Exit Sub
                End If
                iRR = iRR + 1
            End While
            MyTempFont = Nothing
            MyTempFont = New Font("Verdana", NormalFontSize + 2, FontStyle.Bold, GraphicsUnit.Pixel)
            MyTempFont = Nothing
            ' Returns Y to the category heading's height so the subject table sits beside the
            ' category table rather than below it.
            YCo_ordinate = tmpCurY
            IsReportHeader = True
            IsPageHeader = True
            RepSection = 3
        End If

        ' Section 3 holds the subject totals from GridSubject, placed to the right of the category
        ' table.
        If RepSection = 3 Then
            If IsReportHeader Then
                MyFont = Nothing
                MyFont = New Font("Verdana", NormalFontSize + 2, FontStyle.Bold, GraphicsUnit.Pixel)
                HeightOfNextLine = MyFont.GetHeight(e.Graphics)
                ' The table starts 100 units right of the category table's right border. VLine_XL
                ' is then rebuilt as this table's own right edge.
                LeftMarg = VLine_XL + 100
                iRR = GridSubject.FixedRows
                iCC = GridSubject.FixedCols - 1
                VLine_XL = LeftMarg
                While iCC < GridSubject.Cols
                    If Val(GridSubject.get_TextMatrix(2, iCC)) > 0 Then
                        VLine_XL = VLine_XL + Val(Trim(GridSubject.get_TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                    End If
                    iCC = iCC + 1
                End While
                VLine_XL += 3
                IsReportHeader = False
            End If
            ' After a page break in this section only the "Subject Wise Total" heading and column
            ' headings repeat, not the institution header. The table keeps the same horizontal
            ' offset.
            If IsPageHeader Then
                If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
                MyTempFont = New Font("Verdana", NormalFontSize + 2, FontStyle.Bold, GraphicsUnit.Pixel)
                e.Graphics.DrawString("Subject Wise Total :-", MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), LeftAline)
                YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
                VLine_Y1 = YCo_ordinate
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                YCo_ordinate += MyTempFont.GetHeight(e.Graphics)
                prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)
                iCC = GridSubject.FixedCols - 1
                While iCC < GridSubject.Cols
                    If Val(GridSubject.get_TextMatrix(2, iCC)) > 0 Then
                        If Mid(GridSubject.get_TextMatrix(1, iCC), 1, 1) = "S" Then
                            AligmentPara = 1
                        Else
                            AligmentPara = 3
                        End If
                        ' Headings come from GridSubject's last fixed row, with widths and
                        ' alignment from rows 2 and 1 as before.
                        prnObj.PrintField(e, Trim(GridSubject.get_TextMatrix(GridSubject.FixedRows - 1, iCC)), Val(Trim(GridSubject.get_TextMatrix(2, iCC)) / PrnPixelRatioX), 5, AligmentPara, MyTempFont, Brushes.Black)
                    End If
                    iCC = iCC + 1
                End While
                prnObj.NewLine(20)
                iCC = GridSubject.FixedCols - 1
                VLine_X = LeftMarg
                VLine_Y2 = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)
                While iCC < GridSubject.Cols - 1
                    If Val(GridSubject.get_TextMatrix(2, iCC)) > 0 Then
                        VLine_X = VLine_X + Val(Trim(GridSubject.get_TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                        e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)
                    End If
                    iCC = iCC + 1
                End While
                e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)
                VLine_Y1 = VLine_Y2
                YCo_ordinate = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
                MyTempFont = New Font(NormalFontFace, NormalFontSize + 2, FontStyle.Bold, GraphicsUnit.Pixel)
                IsPageHeader = False
            End If
            While iRR < GridSubject.Rows
                iCC = GridSubject.FixedCols - 1
                While iCC < GridSubject.Cols
                    If Val(GridSubject.get_TextMatrix(2, iCC)) > 0 Then
                        If Mid(GridSubject.get_TextMatrix(1, iCC), 1, 1) = "S" Then
                            AligmentPara = 1
                        Else
                            AligmentPara = 3
                        End If
                        ' Subject rows print in MyFont, matching the category rows.
                        prnObj.PrintField(e, Trim(GridSubject.get_TextMatrix(iRR, iCC)), Val(Trim(GridSubject.get_TextMatrix(2, iCC)) / PrnPixelRatioX), 5, AligmentPara, MyFont, Brushes.Black)
                    End If
                    iCC = iCC + 1
                End While
                prnObj.NewLine(20)
                iCC = GridSubject.FixedCols - 1
                VLine_X = LeftMarg
                VLine_Y2 = prnObj.CurLine - 10
                e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)
                While iCC < GridSubject.Cols - 1
                    If Val(GridSubject.get_TextMatrix(2, iCC)) > 0 Then
                        VLine_X = VLine_X + Val(Trim(GridSubject.get_TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                        e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)
                    End If
                    iCC = iCC + 1
                End While
                e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)
                VLine_Y1 = VLine_Y2
                YCo_ordinate = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate - 10, VLine_XL, YCo_ordinate - 10)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                YCo_ordinate = prnObj.CurLine
                ' Same page-break test; the next call resumes at iRR with IsPageHeader set.
                If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                    IsPageHeader = True
                    e.HasMorePages = True
                    YCo_ordinate = e.MarginBounds.Top
                    Page = Page + 1
                    iRR = iRR + 1
                    Exit Sub
                End If
                iRR = iRR + 1
            End While
            MyTempFont = Nothing
            MyTempFont = New Font("Verdana", NormalFontSize + 2, FontStyle.Bold, GraphicsUnit.Pixel)
            MyTempFont = Nothing
            YCo_ordinate = prnObj.CurLine
            IsReportHeader = True
            IsPageHeader = True
            ' No section handles RepSection 4, so control falls through to the reset with
            ' e.HasMorePages left False, which ends the print run.
            RepSection = 4
        End If

        ' Restores the starting state so the next print begins with the roll's one-time setup and
        ' first page header.
        IsReportHeader = True : IsPageHeader = True : RepSection = 1

    End Sub

#End Region

End Class
