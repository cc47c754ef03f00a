' Prints a nominal roll as a multi-page report built from three grids: the roll itself from Grid,
' then a category-wise totals table from GridCat, then a subject-wise totals table from
' GridSubject placed beside the category table. PD_PrintPage works as a resumable state machine.
' RepSection picks the table, iRR holds the next data row, and IsReportHeader and IsPageHeader
' decide whether column extents and page headings must be worked out again. All of these live in
' form-level fields that survive between PrintPage calls. When the next row would not fit, the
' handler sets HasMorePages and returns, and the next call carries on from iRR on a new page.
' Every table takes its column widths from row 2 and its alignment from the first letter of row 1.
#Region "Imports"

Imports System.Drawing.Printing
Imports ADODB
Imports OBREVEXMarksSheetPrint.BriraToControl
Imports ElteRix

#End Region

Partial Public Class frmNominalRole
    Inherits System.Windows.Forms.Form

#Region "Print Functionality Code "

    ''' <summary>
    ''' The PrintDocument calls this once per physical page, so nothing about progress can be kept
    ''' in locals. The handler depends on RepSection being 1 and both header flags being True before
    ''' the first page. The reset at the end of this handler restores that state for the next job.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        ' Holds the top of the category table on the current page. Section 3 reads it in the same
        ' call that drew the category heading, to line the subject table up beside it.
        Dim tmpCurY As Integer
        If RepSection = 1 Then
            ' The handler leaves here before HasMorePages is set, so the job ends after one empty
            ' page and RepSection stays 1.
            If Perm.Print <> "Y" Then
                MsgBox("You are not authorised to print nominal role.", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' Runs once per section. It fixes the font, the starting Y, the page count and the
            ' table's right edge VLine_XL, which every border line on every page of this section
            ' reuses.
            If IsReportHeader = True Then
                MyFont = Nothing
                MyFont = New Drawing.Font("Verdana", NormalFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
                HeightOfNextLine = MyFont.GetHeight(e.Graphics)
                YCo_ordinate = e.MarginBounds.Top
                LeftMarg = e.MarginBounds.Left

                ' Page numbering restarts only here, so the summary tables continue the roll's
                ' numbering.
                Page = 1

                ' Data starts at the first non-fixed row, and header text is read from row
                ' FixedRows - 1. The column loops start at FixedCols - 1, so the last fixed column
                ' is printed as well.
                iRR = Grid.FixedRows
                iCC = Grid.FixedCols - 1

                VLine_XL = LeftMarg
                ' Only columns with a positive width in row 2 count. Each adds its width divided
                ' by PrnPixelRatioX plus a 5-unit gap. For example, with LeftMarg 50,
                ' PrnPixelRatioX 15 and widths 600 and 1200, VLine_XL becomes 50 + 45 + 85 = 180.
                While iCC < Grid.Cols
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        VLine_XL = VLine_XL + Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                    End If
                    iCC = iCC + 1
                End While
                ' The 3-unit pad matches the +3 offset of each inner separator below, so the right
                ' border lines up with them; in the example it ends at 183.
                VLine_XL = VLine_XL + 3
                IsReportHeader = False
            End If

            ' Runs on the first page of the roll and again on every page after a break, because
            ' the break code sets IsPageHeader back to True.
            If IsPageHeader = True Then
                If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
                MyTempFont = New Drawing.Font("Verdana", NormalFontSize + 6, FontStyle.Bold, GraphicsUnit.Pixel)

                e.Graphics.DrawString(Trim(UCase(DatabaseLibrary.GetUniversityName(Me.cmbCourseCode.Text))), MyTempFont, Brushes.Black, _
                New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                e.Graphics.DrawString(Trim(G__COMPANYNAME) & ", " & Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyTempFont, Brushes.Black, _
                New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                ' Y is not advanced after the session line, so the centred session and the
                ' right-aligned page number share one row.
                e.Graphics.DrawString("Session: " & DatabaseLibrary.GetSessionDesciption(SessionCode), MyTempFont, Brushes.Black, _
                 New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)

                e.Graphics.DrawString("Page : " & Page, MyTempFont, Brushes.Black, _
                New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), RightAline)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                ' Semester courses show "Sem.-" with the semester as a Roman numeral; other
                ' courses show the selected part text. The roll type is then drawn right-aligned
                ' on the same row.
                If Trim(DatabaseLibrary.IsSemesterSystem(Me.cmbCourseCode.Text)) = "Y" Then
                    e.Graphics.DrawString("NOMINAL ROLL OF " & Trim(DatabaseLibrary.GetCourseDescToCourseCode(Me.cmbCourseCode.Text)) & " Sem.-" & Trim(CommonLibrary.getRomanNumber(Me.cmbSemester.Text)), MyTempFont, Brushes.Black, _
                       New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), LeftAline)
                Else
                    e.Graphics.DrawString("NOMINAL ROLL OF " & Trim(DatabaseLibrary.GetCourseDescToCourseCode(Me.cmbCourseCode.Text)) & " " & Trim(CmbCPart.Text), MyTempFont, Brushes.Black, _
                      New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), LeftAline)
                End If


                e.Graphics.DrawString(Trim(strNominalRollType), MyTempFont, Brushes.Black, _
                New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), RightAline)

                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
                MyTempFont = New Drawing.Font(NormalFontFace, NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)

                ' Marks where the header row's vertical rules start.
                VLine_Y1 = YCo_ordinate

                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                ' From here prnObj keeps its own cursor. CurLine is read back after NewLine to
                ' learn where the row ended.
                prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)
                iCC = Grid.FixedCols - 1
                While iCC < Grid.Cols
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        ' Columns whose row-1 text begins with "S" print left-aligned and all
                        ' others right-aligned. Every table in this handler follows this rule.
                        If Mid(Grid.TextMatrix(1, iCC), 1, 1) = "S" Then
                            AligmentPara = prnObj.LeftAline
                        Else
                            AligmentPara = prnObj.RightAline
                        End If
                        prnObj.PrintField(e, Trim(Grid.TextMatrix(Grid.FixedRows - 1, iCC)), Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, AligmentPara, MyTempFont, Brushes.Black)
                    End If
                    iCC = iCC + 1
                End While

                prnObj.NewLine(20)

                iCC = Grid.FixedCols - 1
                VLine_X = LeftMarg

                ' Draws the left border, then a separator 3 units right of each visible column's
                ' end, stepping by the same width plus 5 passed to PrintField. The loop stops
                ' before the last column, and the right border at VLine_XL is drawn after it. In
                ' the example the first separator is at 50 + 45 + 3 = 98.
                VLine_Y2 = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)
                While iCC < Grid.Cols - 1
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        VLine_X = VLine_X + Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                        e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)
                    End If
                    iCC = iCC + 1
                End While
                e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)

                ' The next row's rules begin where these end, so the short segments join into
                ' continuous column lines down the page.
                VLine_Y1 = VLine_Y2
                YCo_ordinate = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                ' Leaves a gap of one line height below the header before the first data row.
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
                ' Data rows of the roll use the regular weight, while its headings use bold.
                MyTempFont = New Drawing.Font(NormalFontFace, NormalFontSize, FontStyle.Regular, GraphicsUnit.Pixel)

                IsPageHeader = False
            End If

            ' Starts from iRR, which survives between calls, so a continued page begins at the
            ' first row not yet printed.
            While iRR < Grid.Rows
                iCC = Grid.FixedCols - 1
                While iCC < Grid.Cols
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        If Mid(Grid.TextMatrix(1, iCC), 1, 1) = "S" Then
                            AligmentPara = prnObj.LeftAline
                        Else
                            AligmentPara = prnObj.RightAline
                        End If
                        prnObj.PrintField(e, Trim(Grid.TextMatrix(iRR, iCC)), Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, AligmentPara, MyTempFont, Brushes.Black)
                    End If
                    iCC = iCC + 1
                End While

                prnObj.NewLine(20)

                iCC = Grid.FixedCols - 1
                VLine_X = LeftMarg

                ' Data-row rules and the bottom line of each row end 10 units above CurLine. That
                ' places them inside the space NewLine(20) left below the text, not at CurLine as
                ' for the header row.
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

                ' Uses the height of MyFont as the size of the next row. If that row would cross
                ' the bottom margin, the current row is counted as done, the heading is requested
                ' again, and the handler returns so the next page resumes here.
                YCo_ordinate = prnObj.CurLine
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
            MyTempFont = New Drawing.Font("Verdana", NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)

            MyTempFont = Nothing

            ' Y is left at the roll's last line so the summaries can follow on the same page.
            YCo_ordinate = prnObj.CurLine

            ' The flags make section 2 compute its own column extents and heading. RepSection is
            ' advanced before the optional page break, so the next call goes straight to the
            ' category table.
            IsReportHeader = True
            IsPageHeader = True
            RepSection = 2
            IsPageHeader = True
            ' When checked, the summaries start on a fresh page. Y is set to the page top, and
            ' that makes section 2 draw the full title block.
            If chkNextPage.Checked = True Then
                e.HasMorePages = True
                YCo_ordinate = e.MarginBounds.Top
                Page = Page + 1
                Exit Sub
            End If
        End If

        ' Reached either in the same call right after the roll ends, or in a later call that
        ' continues the category table after a break.
        If RepSection = 2 Then
            If IsReportHeader = True Then
                MyFont = Nothing
                ' This larger bold font is used for the category rows and for the page-break
                ' height estimate in this section.
                MyFont = New Drawing.Font("Verdana", NormalFontSize + 2, FontStyle.Bold, GraphicsUnit.Pixel)
                HeightOfNextLine = MyFont.GetHeight(e.Graphics)
                ' Only the left margin is reset. Y carries on from the roll's last line or the
                ' page top, whichever the previous step left.
                LeftMarg = e.MarginBounds.Left

                iRR = GridCat.FixedRows
                iCC = GridCat.FixedCols - 1

                VLine_XL = LeftMarg
                While iCC < GridCat.Cols
                    If Val(GridCat.TextMatrix(2, iCC)) > 0 Then
                        VLine_XL = VLine_XL + Val(Trim(GridCat.TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                    End If
                    iCC = iCC + 1
                End While
                VLine_XL = VLine_XL + 3
                IsReportHeader = False
            End If

            If IsPageHeader = True Then
                ' Right below the roll the page already carries the title block, so the block is drawn
                ' here only when the summaries start at the top of a page.
                If YCo_ordinate = e.MarginBounds.Top Then
                    If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
                    MyTempFont = New Drawing.Font("Verdana", NormalFontSize + 6, FontStyle.Bold, GraphicsUnit.Pixel)

                    e.Graphics.DrawString(Trim(UCase(DatabaseLibrary.GetUniversityName(Me.cmbCourseCode.Text))), MyTempFont, Brushes.Black, _
                    New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                    YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                    e.Graphics.DrawString(Trim(G__COMPANYNAME) & ", " & Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyTempFont, Brushes.Black, _
                    New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                    YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                    e.Graphics.DrawString("Session: " & DatabaseLibrary.GetSessionDesciption(SessionCode), MyTempFont, Brushes.Black, _
                    New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)

                    e.Graphics.DrawString("Page : " & Page, MyTempFont, Brushes.Black, _
                    New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), RightAline)
                    YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                    If Trim(DatabaseLibrary.IsSemesterSystem(Me.cmbCourseCode.Text)) = "Y" Then
                        e.Graphics.DrawString("NOMINAL ROLL OF " & Trim(DatabaseLibrary.GetCourseDescToCourseCode(Me.cmbCourseCode.Text)) & " Sem.-" & Trim(CommonLibrary.getRomanNumber(Me.cmbSemester.Text)), MyTempFont, Brushes.Black, _
                           New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), LeftAline)
                    Else
                        e.Graphics.DrawString("NOMINAL ROLL OF " & Trim(DatabaseLibrary.GetCourseDescToCourseCode(Me.cmbCourseCode.Text)) & " " & Trim(CmbCPart.Text), MyTempFont, Brushes.Black, _
                         New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), LeftAline)
                    End If

                    e.Graphics.DrawString(Trim(strNominalRollType), MyTempFont, Brushes.Black, _
                    New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), RightAline)
                    YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                    ' This separator spans the full margin width rather than VLine_XL, because the
                    ' title block belongs to the page, not the table.
                    e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, LeftMarg + e.MarginBounds.Width, YCo_ordinate)
                    YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                End If

                If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
                MyTempFont = New Drawing.Font("Verdana", NormalFontSize + 2, FontStyle.Bold, GraphicsUnit.Pixel)

                ' Records the top of the category caption on this page so the subject table can
                ' start at the same height.
                tmpCurY = YCo_ordinate
                e.Graphics.DrawString("Category Wise Total :-", MyTempFont, Brushes.Black, _
                 New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), LeftAline)

                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
                VLine_Y1 = YCo_ordinate

                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                ' The column headings of the category table follow the same width, gap and
                ' alignment rules as the roll.
                prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)
                iCC = GridCat.FixedCols - 1
                While iCC < GridCat.Cols
                    If Val(GridCat.TextMatrix(2, iCC)) > 0 Then
                        If Mid(GridCat.TextMatrix(1, iCC), 1, 1) = "S" Then
                            AligmentPara = prnObj.LeftAline
                        Else
                            AligmentPara = prnObj.RightAline
                        End If
                        prnObj.PrintField(e, Trim(GridCat.TextMatrix(GridCat.FixedRows - 1, iCC)), Val(Trim(GridCat.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, AligmentPara, MyTempFont, Brushes.Black)
                    End If
                    iCC = iCC + 1
                End While

                prnObj.NewLine(20)

                iCC = GridCat.FixedCols - 1
                VLine_X = LeftMarg

                ' The rules and the bottom line of the header row are drawn at CurLine itself,
                ' while the data rows below draw theirs 10 units higher.
                VLine_Y2 = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)
                While iCC < GridCat.Cols - 1
                    If Val(GridCat.TextMatrix(2, iCC)) > 0 Then
                        VLine_X = VLine_X + Val(Trim(GridCat.TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                        e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)
                    End If
                    iCC = iCC + 1
                End While
                e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)

                VLine_Y1 = VLine_Y2

                YCo_ordinate = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)

                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
                MyTempFont = New Drawing.Font("Verdana", NormalFontSize + 2, FontStyle.Bold, GraphicsUnit.Pixel)

                IsPageHeader = False
            End If

            ' Same row loop as the roll, except the values are printed in MyFont, so category rows
            ' are bold.
            While iRR < GridCat.Rows

                iCC = GridCat.FixedCols - 1
                While iCC < GridCat.Cols
                    If Val(GridCat.TextMatrix(2, iCC)) > 0 Then
                        If Mid(GridCat.TextMatrix(1, iCC), 1, 1) = "S" Then
                            AligmentPara = prnObj.LeftAline
                        Else
                            AligmentPara = prnObj.RightAline
                        End If
                        prnObj.PrintField(e, Trim(GridCat.TextMatrix(iRR, iCC)), Val(Trim(GridCat.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, AligmentPara, MyFont, Brushes.Black)
                    End If
                    iCC = iCC + 1
                End While

                prnObj.NewLine(20)

                iCC = GridCat.FixedCols - 1
                VLine_X = LeftMarg

                ' These rules end 10 units above CurLine, as in the roll, and VLine_Y1 then
                ' carries the joint into the next row.
                VLine_Y2 = prnObj.CurLine - 10
                e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)
                While iCC < GridCat.Cols - 1
                    If Val(GridCat.TextMatrix(2, iCC)) > 0 Then
                        VLine_X = VLine_X + Val(Trim(GridCat.TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                        e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)
                    End If
                    iCC = iCC + 1
                End While
                e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)

                VLine_Y1 = VLine_Y2

                YCo_ordinate = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate - 10, VLine_XL, YCo_ordinate - 10)

                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                YCo_ordinate = prnObj.CurLine
                ' Same break test as the roll, using the larger font's height. A continued page
                ' redraws the title block because Y is reset to the page top.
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
            MyTempFont = New Drawing.Font("Verdana", NormalFontSize + 2, FontStyle.Bold, GraphicsUnit.Pixel)

            MyTempFont = Nothing

            ' Y returns to the top of the category caption. With LeftMarg moved past the category
            ' table below, the subject table is drawn beside it rather than under it.
            YCo_ordinate = tmpCurY

            IsReportHeader = True
            IsPageHeader = True
            RepSection = 3
        End If


        ' This section has no title block and no new-page option. It runs in the same call that
        ' finished the category table, or after a break inside the subject table itself.
        If RepSection = 3 Then
            If IsReportHeader = True Then
                MyFont = Nothing
                MyFont = New Drawing.Font("Verdana", NormalFontSize + 2, FontStyle.Bold, GraphicsUnit.Pixel)
                HeightOfNextLine = MyFont.GetHeight(e.Graphics)
                ' VLine_XL still holds the category table's right edge here, so the subject table
                ' starts 100 units to its right. For example, an edge of 183 gives LeftMarg 283.
                ' Only this report header sets LeftMarg, so continued pages keep the shift.
                LeftMarg = VLine_XL + 100
                iRR = GridSubject.FixedRows
                iCC = GridSubject.FixedCols - 1

                VLine_XL = LeftMarg
                While iCC < GridSubject.Cols
                    If Val(GridSubject.TextMatrix(2, iCC)) > 0 Then
                        VLine_XL = VLine_XL + Val(Trim(GridSubject.TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                    End If
                    iCC = iCC + 1
                End While
                VLine_XL = VLine_XL + 3
                IsReportHeader = False
            End If

            ' On pages continued within this section, the caption and column headings are repeated
            ' at the page top, still at the shifted margin.
            If IsPageHeader = True Then
                If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
                MyTempFont = New Drawing.Font("Verdana", NormalFontSize + 2, FontStyle.Bold, GraphicsUnit.Pixel)

                e.Graphics.DrawString("Subject Wise Total :-", MyTempFont, Brushes.Black, _
                 New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), LeftAline)

                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
                VLine_Y1 = YCo_ordinate

                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                ' The header cursor starts 5 units inside the shifted margin, matching how the
                ' other two tables start.
                prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)
                iCC = GridSubject.FixedCols - 1
                While iCC < GridSubject.Cols
                    If Val(GridSubject.TextMatrix(2, iCC)) > 0 Then
                        If Mid(GridSubject.TextMatrix(1, iCC), 1, 1) = "S" Then
                            AligmentPara = prnObj.LeftAline
                        Else
                            AligmentPara = prnObj.RightAline
                        End If
                        prnObj.PrintField(e, Trim(GridSubject.TextMatrix(GridSubject.FixedRows - 1, iCC)), Val(Trim(GridSubject.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, AligmentPara, MyTempFont, Brushes.Black)
                    End If
                    iCC = iCC + 1
                End While

                prnObj.NewLine(20)

                iCC = GridSubject.FixedCols - 1
                VLine_X = LeftMarg

                VLine_Y2 = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)
                While iCC < GridSubject.Cols - 1
                    If Val(GridSubject.TextMatrix(2, iCC)) > 0 Then
                        VLine_X = VLine_X + Val(Trim(GridSubject.TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                        e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)
                    End If
                    iCC = iCC + 1
                End While
                e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)

                VLine_Y1 = VLine_Y2
                YCo_ordinate = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
                MyTempFont = New Drawing.Font(NormalFontFace, NormalFontSize + 2, FontStyle.Bold, GraphicsUnit.Pixel)

                IsPageHeader = False
            End If

            While iRR < GridSubject.Rows
                iCC = GridSubject.FixedCols - 1
                While iCC < GridSubject.Cols
                    If Val(GridSubject.TextMatrix(2, iCC)) > 0 Then
                        If Mid(GridSubject.TextMatrix(1, iCC), 1, 1) = "S" Then
                            AligmentPara = prnObj.LeftAline
                        Else
                            AligmentPara = prnObj.RightAline
                        End If
                        ' Subject rows are printed in the same bold font used for the break
                        ' estimate, as in the category table.
                        prnObj.PrintField(e, Trim(GridSubject.TextMatrix(iRR, iCC)), Val(Trim(GridSubject.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, AligmentPara, MyFont, Brushes.Black)
                    End If
                    iCC = iCC + 1
                End While

                prnObj.NewLine(20)

                iCC = GridSubject.FixedCols - 1
                VLine_X = LeftMarg

                ' Row rules again end 10 units above CurLine, inside the gap left by NewLine(20).
                VLine_Y2 = prnObj.CurLine - 10
                e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)
                While iCC < GridSubject.Cols - 1
                    If Val(GridSubject.TextMatrix(2, iCC)) > 0 Then
                        VLine_X = VLine_X + Val(Trim(GridSubject.TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                        e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)
                    End If
                    iCC = iCC + 1
                End While
                e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)

                VLine_Y1 = VLine_Y2
                YCo_ordinate = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate - 10, VLine_XL, YCo_ordinate - 10)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                YCo_ordinate = prnObj.CurLine
                ' A break here resumes directly in section 3 on the next call, because RepSection
                ' is still 3.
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
            MyTempFont = New Drawing.Font("Verdana", NormalFontSize + 2, FontStyle.Bold, GraphicsUnit.Pixel)

            MyTempFont = Nothing

            ' Y is taken from the subject table's last line. RepSection 4 is never seen by a later
            ' call, because the reset below follows at once.
            YCo_ordinate = prnObj.CurLine

            IsReportHeader = True
            IsPageHeader = True
            RepSection = 4
        End If

        ' Reached only when no earlier Exit Sub fired, that is, after the subject table finishes.
        ' HasMorePages stays False so the job ends, and these values let the next print start
        ' again at the roll with fresh column extents and page numbering.
        IsReportHeader = True
        IsPageHeader = True
        RepSection = 1
    End Sub

#End Region

End Class
