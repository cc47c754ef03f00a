' Draws a one-copy fee receipt onto a print page from the form's text fields and from the rows of
' Grid. The handler keeps its position in class-level fields (intRow, Page, YCo_ordinate and the
' IsReportHeader/IsPageHeader/IsReportFooter flags) between calls, so each call for a further page
' picks up at the grid row where the last page stopped. Fee rows are laid out in two side-by-side
' columns: after half of the grid's rows, drawing moves back up to the top of the details area and
' shifts right. MyFont is a shared field that is disposed and rebuilt at each change of style.
Imports Object_Accounting.GPrint__Accounting
Imports CommonClass
Imports AC_Structure
Imports System.Drawing.Printing.PaperKind
Imports System.drawing.printing.printersettings
Imports System.Drawing.Drawing2D

Partial Public Class frmFeeReceipt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the receipt: header, both fee columns and footer, going on to further pages when the
    ''' rows do not fit. The flags are set back at the end, so the next print starts again with the
    ''' report header.
    ''' </summary>
    Private Sub PD_prnMod1(ByRef sender As Object, ByRef e As System.Drawing.Printing.PrintPageEventArgs)

        ' Every page, including continuation pages, starts drawing at the top margin.
        YCo_ordinate = e.MarginBounds.Top

        ' Runs only while IsReportHeader is True, which is the first page of a print. It is also
        ' the only place where Page and intRow are reset, so the details always start at grid row
        ' 1.
        If IsReportHeader = True Then
            ' MyFont is disposed before it is replaced so the previous font object is not left
            ' undisposed.
            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)

            ' Measured with the 15-pixel font and used later as the height of one more line when
            ' deciding whether to break the page.
            HeightOfNextLine = MyFont.GetHeight(e.Graphics)

            LeftMarg = e.MarginBounds.Left
            YCo_ordinate = e.MarginBounds.Top
            LinePerPage = 20

            Page = 1
            intRow = 1

            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Verdana", 20, FontStyle.Regular, GraphicsUnit.Pixel)

            e.Graphics.DrawString("FEE RECEIPT ", MyFont, Brushes.Black, LeftMarg + 250, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)

            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            ' "[Duplicate]" is added only when cmdPrint is visible and the PRNDuplVchr environment
            ' setting, trimmed, is anything other than "Yes".
            e.Graphics.DrawString("Book No. : " & Trim(Me.txtBookNo.Text) & "  Sr.No. : " & Me.txtVSrNo.Text & IIf(cmdPrint.Visible = True And Trim(DatabaseLibrary.GetEnvironment("PRNDuplVchr", "**")) <> "Yes", "    [Duplicate]", " "), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Date : " & Me.dtVoucherDate.Text, MyFont, Brushes.Black, LeftMarg + 510, YCo_ordinate)

            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Registration Number : " & Trim(Me.txtRegistrationNumber.Text) & " [" & Trim(Me.lblRegularPrivate.Text) & "]", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            ' The instalment range is right-aligned with the RightAline format in a 430-wide box
            ' starting at LeftMarg + 240, so its right edge sits at LeftMarg + 670.
            e.Graphics.DrawString("Instalment : " & Me.cmbInstallment.Text & " To " & Me.cmbToInstallment.Text, MyFont, Brushes.Black, _
                                  New RectangleF(LeftMarg + 240, YCo_ordinate, 430, MyFont.GetHeight(e.Graphics)), RightAline)

            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Student's Name : " & txtStudentName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Father's Name : " & txtFatherName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Course : " & txtCourse.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Part : " & txtPart.Text, MyFont, Brushes.Black, LeftMarg + 360, YCo_ordinate)
            e.Graphics.DrawString("Section : " & txtSection.Text, MyFont, Brushes.Black, LeftMarg + 575, YCo_ordinate)

            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            '=============================================================================

            IsReportHeader = False
        End If

        ' IsPageHeader is True on the first page and is set again before each page break, so the
        ' column heading repeats on every page.
        If IsPageHeader = True Then
            Page += 1
            e.Graphics.DrawString("Particulars                                                                                           Amount(Rs.)", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            IsPageHeader = False
        End If

        'DETAILS PORTION===============================================================
        '=============================================================================

        YDetailsStart = YCo_ordinate

        ' Before the first detail row on each page, the group heading from column 7 of the current
        ' row is drawn in bold underline, framed by "**".
        If intRow < Grid.Rows Then

            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Verdana", 15, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Pixel)

            e.Graphics.DrawString("**" & Trim(Grid.TextMatrix(intRow, 7)) & "**", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
        End If

        ' In the left column the item text starts at LeftMarg and the amount box at LeftMarg +
        ' 200. PrnSrNo restarts at 1 on each page, and a YDetailsEnd of 0 means the column has not
        ' switched yet.
        XAdd1 = 0
        XAdd2 = 200
        PrnSrNo = 1
        YDetailsEnd = 0

        Do While intRow < Grid.Rows

            ' The column switches once per call, at the first row past half the row count. For
            ' example, with Grid.Rows = 11 the half is 5.5, so rows 1–5 go on the left and row 6
            ' moves to the right column at YDetailsStart. On a continuation page where intRow is
            ' already past the half, the switch happens on the first row.
            If intRow > (Grid.Rows / 2) And YDetailsEnd = 0 Then
                YDetailsEnd = YCo_ordinate
                YCo_ordinate = YDetailsStart

                XAdd1 = 350
                XAdd2 = 215 + 350

            End If

            ' Column 10 holds the item text and column 11 holds its amount, which is right-aligned
            ' in a 100-wide box.
            e.Graphics.DrawString(Trim(PrnSrNo) & ". " & Trim(Grid.TextMatrix(intRow, 10)), MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)

            e.Graphics.DrawString(Trim(Grid.TextMatrix(intRow, 11)), MyFont, Brushes.Black, _
                                   New RectangleF(LeftMarg + XAdd2, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)

            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            ' A value of "**" in column 8 marks a row inside a group. Any other value ends the
            ' group: it is printed as the sub total, followed by the next row's group heading.
            If Trim(Grid.TextMatrix(intRow, 8)) <> "**" Then

                If MyFont IsNot Nothing Then MyFont.Dispose()
                MyFont = New Font("Verdana", 15, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Pixel)

                e.Graphics.DrawString("---Sub Total----------------", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)

                e.Graphics.DrawString(Trim(CommonLibrary.MFNum((Grid.TextMatrix(intRow, 8)))), MyFont, Brushes.Black, _
                                    New RectangleF(LeftMarg + XAdd2, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)

                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                ' This guard keeps the next group heading from reading past the last grid row when
                ' the final row closes a group.
                If intRow + 1 < Grid.Rows Then
                    e.Graphics.DrawString("**" & Trim(Grid.TextMatrix(intRow + 1, 7)) & "**", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                    YCo_ordinate += MyFont.GetHeight(e.Graphics)
                End If

                If MyFont IsNot Nothing Then MyFont.Dispose()
                MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            End If
            intRow += 1
            PrnSrNo += 1

            ' A new page is requested only if another line would cross the bottom margin and rows
            ' are still left. The loop exits with intRow pointing at the next unprinted row, and
            ' because IsReportHeader is still False, the next call skips the receipt header.
            If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom And intRow < Grid.Rows Then
                e.HasMorePages = True
                IsPageHeader = True
                Exit Sub
            End If
        Loop

        ' The footer starts below the longer column. For example, if the left column ended at 600
        ' and the right at 450, YCo_ordinate becomes 600.
        If YDetailsEnd > YCo_ordinate Then
            YCo_ordinate = YDetailsEnd
        End If

        ' Both flags are set just before the test, so the footer block runs whenever the loop
        ' finishes, which is on the last page only.
        IsPageFooter = True
        IsReportFooter = True

        If IsReportFooter = True Then
            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Total Amount|   Concession| Deposited Amt.| Amt. To Be Deposited.|     Grand Total.", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            If MyFont IsNot Nothing Then MyFont.Dispose()
            ' Each amount in the totals row is drawn as a backtick prefix plus the field text, in
            ' the "Rupee Foradian" font, inside 105-wide right-aligned boxes.
            MyFont = New Font("Rupee Foradian", 15, FontStyle.Regular, GraphicsUnit.Pixel)

            e.Graphics.DrawString("` " & Trim(txtTotalAmt.Text), MyFont, Brushes.Black, _
                                  New RectangleF(LeftMarg, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)

            e.Graphics.DrawString("` " & Trim(txtConsession.Text), MyFont, Brushes.Black, _
                                  New RectangleF(LeftMarg + 110, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)

            e.Graphics.DrawString("` " & Trim(txtDepositedAmt.Text), MyFont, Brushes.Black, _
                                  New RectangleF(LeftMarg + 235, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)

            e.Graphics.DrawString("` " & Trim(txtBallanceAmt.Text), MyFont, Brushes.Black, _
                                  New RectangleF(LeftMarg + 420, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)

            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Rupee Foradian", 15, FontStyle.Bold, GraphicsUnit.Pixel)

            ' The depositing amount uses a bold face and a wider 140 box at LeftMarg + 520. It
            ' sits below the "Grand Total." heading.
            e.Graphics.DrawString("` " & Trim(txtDepositingAmt.Text), MyFont, Brushes.Black, _
                                  New RectangleF(LeftMarg + 520, YCo_ordinate, 140, MyFont.GetHeight(e.Graphics)), RightAline)

            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            If MyFont IsNot Nothing Then MyFont.Dispose()
            ' The font is switched back to Verdana so the text lines below do not use the "Rupee
            ' Foradian" font.
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Net Amount (In Words) : " & txtInWord.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("User's Name : " & txtUser.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString(Trim(CommonLibrary.G__COMPANYNAME), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString(Trim(CommonLibrary.G__COMPANYADDRESSLINE1) & ", " & Trim(CommonLibrary.G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Authorised Signatory", MyFont, Brushes.Black, LeftMarg + 500, YCo_ordinate)

            YCo_ordinate += MyFont.GetHeight(e.Graphics)
        End If

        ' HasMorePages is not set on this path, so the print job ends here. intRow and Page are
        ' reset only by the next pass through the header block.
        IsReportHeader = True
        IsPageHeader = True
        IsReportFooter = True

        ' This is reached only on the final page, because earlier pages leave the method at the
        ' page break. It places a single dot at the right margin, 20 units above the page's bottom
        ' edge.
        e.Graphics.DrawString(".", MyFont, Brushes.Black, e.MarginBounds.Right, e.PageBounds.Bottom - 20)
    End Sub

End Class
