' Prints a general fee receipt from the form's text boxes and grid, and can span more than one
' page because the print-page handler keeps its place in form-level state. When IsReportHeader is
' set, it draws the receipt heading and student details and resets intRow, Page and the position.
' Every later call resumes from intRow at the top margin. Grid rows are laid out in two columns:
' each group opens with its heading and closes with a subtotal row. The totals footer is drawn at
' the end of every call, and the flags are then set so that the next call either continues the
' rows or starts a fresh receipt.
Partial Public Class frmFeeReceipt_Gen
    Inherits System.Windows.Forms.Form

    Private Sub PD_prnMod1(ByRef sender As Object, ByRef e As System.Drawing.Printing.PrintPageEventArgs)

        ''''for printing

        '*******  Print Headings...
        If IsReportHeader = True Then
            ' MyFont is replaced many times with a new Font for each style change, and the earlier
            ' Font object is disposed first.
            If MyFont IsNot Nothing Then MyFont.Dispose()
            ' HeightOfNextLine is measured once from the 15-pixel font. The row loop uses it as
            ' the page-break allowance even after the font style changes.
            MyFont = New System.Drawing.Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            HeightOfNextLine = MyFont.GetHeight(e.Graphics)
            LeftMarg = e.MarginBounds.Left
            YCo_ordinate = e.MarginBounds.Top
            ' Both LinePerPage and Page start here. Page is advanced by the page header further
            ' down.
            LinePerPage = 20
            Page = 1
            ' Rows start at 1, so grid row 0 is never printed.
            intRow = 1
            MyFont.Dispose()
            MyFont = New System.Drawing.Font("Verdana", 20, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("FEE RECEIPT (GEN) ", MyFont, Brushes.Black, _
                                                      LeftMarg + 250, YCo_ordinate)
            LineNo = LineNo + 1
            ' Every step down the page adds the height of the font in use at that moment, so a
            ' change of font size or style also changes the line spacing.
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            MyFont.Dispose()
            MyFont = New System.Drawing.Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, _
                                                      LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            ' The "[Duplicate]" tag appears only when cmdPrint is visible and the PRNDuplVchr
            ' setting, which defaults to "**", is not "Yes". Otherwise a single space is appended.
            e.Graphics.DrawString("Book No. : " & Trim(txtBookNo.Text) & "  Sr.No. : " & txtVSrNo.Text & IIf((cmdPrint.Visible = True And Trim(GetEnvironment("PRNDuplVchr", "**")) <> "Yes"), "    [Duplicate]", " "), MyFont, Brushes.Black, _
                                                      LeftMarg, YCo_ordinate)

            e.Graphics.DrawString("Date : " & dtVoucherDate.Text, MyFont, Brushes.Black, _
                                                      LeftMarg + 510, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Registration Number : " & txtRegistrationNumber.Text & " [" & Trim(lblRegularPrivate.Text) & "]", MyFont, Brushes.Black, _
                                                      LeftMarg, YCo_ordinate)
            ' The instalment range is right-aligned in a 430-wide box that starts 240 right of the
            ' margin, so the text ends at LeftMarg + 670.
            e.Graphics.DrawString("Instalment : " & cmbInstallment.Text & " To " & cmbToInstallment.Text, MyFont, Brushes.Black, _
                                                      New RectangleF(LeftMarg + 240, YCo_ordinate, 430, MyFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, _
            LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Student's Name : " & txtStudentName.Text, MyFont, Brushes.Black, _
                                                      LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Father's Name : " & txtFatherName.Text, MyFont, Brushes.Black, _
                                                      LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Course : " & txtCourse.Text, MyFont, Brushes.Black, _
                                                    LeftMarg, YCo_ordinate)

            e.Graphics.DrawString("Part : " & txtPart.Text, MyFont, Brushes.Black, _
                                                    LeftMarg + 360, YCo_ordinate)
            e.Graphics.DrawString("Section : " & txtSection.Text, MyFont, Brushes.Black, _
                                                    LeftMarg + 575, YCo_ordinate)

            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, _
                      LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            IsReportHeader = False
        End If

        ''PageHeader
        If IsPageHeader = True Then
            ' The page header runs once per call because it clears its own flag, and the end of
            ' the method sets the flag again.
            Page = Page + 1
            e.Graphics.DrawString("Particulars                                                                                           Amount(Rs.)", MyFont, Brushes.Black, _
                      LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, _
            LeftMarg, YCo_ordinate)

            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            IsPageHeader = False
        End If

        '*******  Print Body...
        YDetailsStart = YCo_ordinate
        ' The first group's heading comes from column 7 of the current row and is drawn bold and
        ' underlined. The guard skips it when no rows remain, for example a grid with only row 0.
        If (intRow < Grid.Rows) Then
            MyFont.Dispose()
            MyFont = New System.Drawing.Font("Verdana", 15, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Pixel)
            e.Graphics.DrawString("**" & Trim(Grid.TextMatrix(intRow, 7)) & "**", MyFont, Brushes.Black, _
                            LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            MyFont.Dispose()
            MyFont = New System.Drawing.Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
        End If
        ' XAdd1 is the x offset of an item's text and XAdd2 the x offset of its 100-wide
        ' right-aligned amount box. The left column uses 0 and 200.
        XAdd1 = 0
        XAdd2 = 200
        ' The serial number restarts at 1 on each call, so numbering begins again on a
        ' continuation page.
        PrnSrNo = 1
        YDetailsEnd = 0
        Do While intRow < Grid.Rows
            ' Once intRow passes half the row count, Y goes back to YDetailsStart and items shift
            ' to offsets 350 and 565. For example, with 11 rows the switch happens at row 6.
            ' YDetailsEnd records the left column's bottom and, being non-zero, stops a second
            ' switch. On a continuation page intRow is often already past half, so the switch
            ' happens on the first row.
            If intRow > Grid.Rows / 2 And YDetailsEnd = 0 Then
                YDetailsEnd = YCo_ordinate
                YCo_ordinate = YDetailsStart
                XAdd1 = 350
                XAdd2 = 565
            End If
            e.Graphics.DrawString(Trim(PrnSrNo) & ". " & Trim(Grid.TextMatrix(intRow, 10)), MyFont, Brushes.Black, _
                            LeftMarg + XAdd1, YCo_ordinate)
            ' Column 10 holds the item text and column 11 its amount.
            e.Graphics.DrawString(Trim(Grid.TextMatrix(intRow, 11)), MyFont, Brushes.Black, _
                          New RectangleF(LeftMarg + XAdd2, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            ' A column 8 value of "**" means the row is inside a group. Any other value ends the
            ' group and is printed through MFNum as that group's subtotal.
            If Trim(Grid.TextMatrix(intRow, 8)) <> "**" Then
                MyFont.Dispose()
                MyFont = New System.Drawing.Font("Verdana", 15, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Pixel)
                e.Graphics.DrawString("---Sub Total----------------", MyFont, Brushes.Black, _
                                LeftMarg + XAdd1, YCo_ordinate)
                e.Graphics.DrawString(Trim(MFNum(Grid.TextMatrix(intRow, 8))), MyFont, Brushes.Black, _
                          New RectangleF(LeftMarg + XAdd2, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)

                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                ' The next group's heading is drawn only when a further row exists, and it uses
                ' the same bold underlined font as the subtotal.
                If intRow + 1 < Grid.Rows Then

                    e.Graphics.DrawString("**" & Trim(Grid.TextMatrix(intRow + 1, 7)) & "**", MyFont, Brushes.Black, _
                                   LeftMarg + XAdd1, YCo_ordinate)
                    YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                End If
                MyFont.Dispose()
                ' The regular font is restored so that the following item rows are not printed
                ' bold.
                MyFont = New System.Drawing.Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            End If

            intRow = intRow + 1
            PrnSrNo = PrnSrNo + 1

            ' The break test runs after a row and its subtotal block have been drawn, and it
            ' allows for only one more regular line. When no rows remain, the loop ends on its own
            ' condition without requesting another page.
            If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom And intRow < Grid.Rows Then
                e.HasMorePages = True
                Exit Do
            End If
        Loop
        ' Y moves to whichever column ends lower, so the footer clears both columns.
        If YDetailsEnd > YCo_ordinate Then YCo_ordinate = YDetailsEnd

        ''PageFooter
        IsPageFooter = True

        ' The flag is set just before it is tested, so the footer block is drawn on every call,
        ' including calls that request another page.
        IsReportFooter = True

        If IsReportFooter = True Then

            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, _
            LeftMarg, YCo_ordinate)

            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            ' The captions divided by "|" sit above the amount boxes below, which start at offsets
            ' 0, 110, 235, 420 and 520.
            e.Graphics.DrawString("Total Amount|   Concession| Deposited Amt.| Amt. To Be Deposited.|     Grand Total.", MyFont, Brushes.Black, _
            LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            MyFont.Dispose()
            ' Each amount is prefixed with "` " and drawn in this font, right-aligned in a
            ' 105-wide box.
            MyFont = New System.Drawing.Font("Rupee Foradian", 15, FontStyle.Regular, GraphicsUnit.Pixel)

            e.Graphics.DrawString("` " & Trim(txtTotalAmt.Text), MyFont, Brushes.Black, _
                                      New RectangleF(LeftMarg, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)
            e.Graphics.DrawString("` " & Trim(txtConsession.Text), MyFont, Brushes.Black, _
            New RectangleF(LeftMarg + 110, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)
            e.Graphics.DrawString("` " & Trim(txtDepositedAmt.Text), MyFont, Brushes.Black, _
                                     New RectangleF(LeftMarg + 235, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)

            e.Graphics.DrawString("` " & Trim(txtBallanceAmt.Text), MyFont, Brushes.Black, _
                                      New RectangleF(LeftMarg + 420, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)
            MyFont.Dispose()
            MyFont = New System.Drawing.Font("Rupee Foradian", 15, FontStyle.Bold, GraphicsUnit.Pixel)
            ' The depositing amount is the only bold figure, and it gets a wider 140 box that ends
            ' at LeftMarg + 660.
            e.Graphics.DrawString("` " & Trim(txtDepositingAmt.Text), MyFont, Brushes.Black, _
                                      New RectangleF(LeftMarg + 520, YCo_ordinate, 140, MyFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            MyFont.Dispose()
            MyFont = New System.Drawing.Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            ' The amount in words comes straight from txtInWord and is not wrapped, so long text
            ' can run past the right margin.
            e.Graphics.DrawString("Net Amount (In Words) : " & txtInWord.Text, MyFont, Brushes.Black, _
                                        LeftMarg, YCo_ordinate)

            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("User's Name : " & txtUser.Text, MyFont, Brushes.Black, _
                                    LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            ' The company name and both address lines come from global values. The signatory
            ' caption shares the address line at offset 500.
            e.Graphics.DrawString(Trim(G__COMPANYNAME), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString(Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Authorised Signatory", MyFont, Brushes.Black, LeftMarg + 500, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

        End If

        ' These flags are reset so that another page continues from the current row at the top
        ' margin, and a new print starts with the report header, which sets intRow back to 1.
        IsReportHeader = Not e.HasMorePages
        ' Only a continuation page resets Y. When the job is finished, the next run's report
        ' header sets Y itself.
        If e.HasMorePages Then YCo_ordinate = e.MarginBounds.Top
        IsPageHeader = True
        IsReportFooter = True

        ' A single dot is drawn on every page at the right margin, 20 units above the bottom edge
        ' of the page.
        e.Graphics.DrawString(".", MyFont, Brushes.Black, e.MarginBounds.Right, e.PageBounds.Bottom - 20)
    End Sub
End Class
