' Draws a fee receipt twice on one printed page, using the form's current fields and the
' particulars grid. The top copy is drawn over a background picture loaded from the database, and
' the second copy starts half a paper height lower. PD_prnMod2 handles a PrintPage event and moves
' between the copies through the shared Section value and the IsReportHeader, IsPageHeader and
' IsReportFooter flags. Each copy runs report header, page header, grid details and footer in that
' order. Shared fields such as YCo_ordinate, LeftMarg, intRow and MyFont carry the pen position,
' grid row and current font between these steps. At the end the method puts Section back to 1 and
' raises the flags again, so the next print starts from the top copy.
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.Drawing.Font
Imports System.Drawing
Imports System.Math
Imports System
Imports System.Data.OleDb
Imports ADODB
Partial Public Class frmFeeReceipt_Gen
	Inherits System.Windows.Forms.Form
#Region "Printing Procedure...."


    ''' <summary>
    ''' Draws both copies in this one call: the Section 1 block ends by setting Section to 2 and
    ''' raising the flags, so the Section 2 block runs right after it. YCo_ordinate is the running
    ''' vertical pen position. Each drawn line moves it down by the height of the current font.
    ''' </summary>
    Private Sub PD_prnMod2(ByRef sender As Object, ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        If Section = 1 Then
            ' The report header starts each copy by resetting layout state. intRow starts at 1, so
            ' row 0 of Grid is never printed as a particular.
            If IsReportHeader Then
                MyFont = Nothing
                MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
                'equivalent or px
                HeightOfNextLine = MyFont.GetHeight(e.Graphics)
                LeftMarg = e.MarginBounds.Left
                ' The top copy starts at the top margin. The bottom copy adds half the paper
                ' height to this value.
                YCo_ordinate = e.MarginBounds.Top
                LinePerPage = 20
                Page = 1
                intRow = 1

                Dim SQLCmd_PP As OleDbCommand
                Dim SQLDR_PP As OleDbDataReader

                ' The connection is opened outside the Try block. A failure to open it is not
                ' caught here and ends the print handler.
                Dim objConnection = New OleDbConnection
                objConnection.ConnectionString = DatabaseLibrary.ConString
                objConnection.Open()

                Try
                    ' Loads the background picture for the receipt by its fixed PictureID. If no
                    ' row matches, Read returns False and the copy prints without a background.
                    SQLCmd_PP = New OleDb.OleDbCommand("Select Picture From P_UsedPicture Where PictureID='Bk_FeeReceipt_Hor'", objConnection)
                    SQLDR_PP = SQLCmd_PP.ExecuteReader
                    If SQLDR_PP.Read = True Then
                        ' GetImageFromRawdata turns the stored Picture field into an Image. The
                        ' Using block disposes that image as soon as it has been drawn.
                        Using BkImage As Image = GetImageFromRawdata(SQLDR_PP.Item("Picture"))
                            ' Stretches the picture from the page origin to the full paper size
                            ' taken from PD's default page settings. It is drawn before any text,
                            ' so all later strings lie on top of it.
                            e.Graphics.DrawImage(BkImage, 0, 0, PD.DefaultPageSettings.PaperSize.Width, PD.DefaultPageSettings.PaperSize.Height)
                        End Using
                    End If
                Catch obrevexException As Exception
                    ' A failed query or image load is only reported in a message box. Printing
                    ' then goes on with the text alone.
                    MsgBox(obrevexException.Message)
                End Try

                SQLCmd_PP = Nothing : SQLDR_PP = Nothing

                ' The connection is closed only after the Try block, so it is closed whether or
                ' not the picture was drawn.
                objConnection.Close() : MyFont = Nothing


                MyFont = New Font("Verdana", 20, FontStyle.Regular, GraphicsUnit.Pixel) 'equivalent or px
                e.Graphics.DrawString("FEE RECEIPT (GEN)", MyFont, Brushes.Black, LeftMarg + 250, YCo_ordinate)
                ' Moves down by the height of the 20 px title font, not the 15 px body font. This
                ' leaves a taller gap under the title.
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                MyFont = Nothing : MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
                'equivalent or px
                e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                ' Adds the "[Duplicate]" mark only when cmdPrint is visible and the PRNDuplVchr
                ' setting read through GetEnvironment is anything other than "Yes". Both operands
                ' of And are always evaluated.
                e.Graphics.DrawString("Book No. : " & Trim(txtBookNo.Text) & "  Sr.No. : " & txtVSrNo.Text & _
                                                IIf(cmdPrint.Visible = True And (Trim(GetEnvironment("PRNDuplVchr", "**")) <> "Yes"), "    [Duplicate]", " "), _
                                                MyFont, Brushes.Black, LeftMarg, YCo_ordinate)

                ' Date shares the line with the book number, placed 510 units to the right. Y is
                ' advanced only after both strings are drawn.
                e.Graphics.DrawString("Date : " & dtVoucherDate.Text, MyFont, Brushes.Black, LeftMarg + 510, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Registration Number : " & txtRegistrationNumber.Text & " [" & Trim(lblRegularPrivate.Text) & "]", _
                                                MyFont, Brushes.Black, LeftMarg, YCo_ordinate)

                ' The instalment range goes in a 430-wide box starting at LeftMarg + 240, drawn
                ' with the RightAline format. It shares the line with the registration number.
                e.Graphics.DrawString("Instalment : " & cmbInstallment.Text & " To " & cmbToInstallment.Text, _
                            MyFont, Brushes.Black, New RectangleF(LeftMarg + 240, YCo_ordinate, 430, MyFont.GetHeight(e.Graphics)), RightAline)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Student's Name : " & txtStudentName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Father's Name : " & txtFatherName.Text, _
                             MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                ' Course, Part and Section share one line at horizontal offsets 0, 360 and 575.
                e.Graphics.DrawString("Course : " & txtCourse.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Part : " & txtPart.Text, MyFont, Brushes.Black, LeftMarg + 360, YCo_ordinate)
                e.Graphics.DrawString("Section : " & txtSection.Text, MyFont, Brushes.Black, LeftMarg + 575, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)


                ' Clearing the flag keeps the header from being drawn again until the flags are
                ' raised at the end of the copy.
                IsReportHeader = False
            End If

            ' The page header prints the column titles above the details. It uses the 15 px
            ' regular font set in the report header.
            If IsPageHeader Then
                Page = Page + 1

                e.Graphics.DrawString("Particulars                                                                                           Amount(Rs.)", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                IsPageHeader = False
            End If

            ' Remembers the top of the detail area so the right-hand column can restart at this
            ' height.
            YDetailsStart = YCo_ordinate
            ' Only the first group heading (column 7) is drawn before the loop. Every later
            ' heading is drawn just after the subtotal that ends the previous group.
            If intRow < Grid.Rows Then
                MyFont = Nothing : MyFont = New Font("Verdana", 15, FontStyle.Underline Or FontStyle.Bold, GraphicsUnit.Pixel)
                'equivalent or px
                e.Graphics.DrawString("**" & Trim(Grid.TextMatrix(intRow, 7)) & "**", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                MyFont = Nothing : MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel) 'equivalent or px
            End If
            ' Left column layout: the particular text starts at offset 0 and its amount goes in a
            ' 100-wide box at offset 200.
            XAdd1 = 0
            XAdd2 = 200
            ' PrnSrNo restarts at 1 for each copy and keeps counting across both columns.
            PrnSrNo = 1
            ' A YDetailsEnd of 0 means the details have not yet moved to the right-hand column.
            YDetailsEnd = 0
            While intRow < Grid.Rows
                ' Moves to the right column once intRow passes half of Grid.Rows. "/" divides in
                ' floating point, so with Grid.Rows = 7 the limit is 3.5: rows 1 to 3 print on the
                ' left and rows 4 to 6 on the right. The YDetailsEnd = 0 test makes the switch
                ' happen once only.
                If intRow > (Grid.Rows / 2) And YDetailsEnd = 0 Then
                    ' Keeps the left column's bottom before Y is rewound, so the footer can later
                    ' start below the longer column.
                    YDetailsEnd = YCo_ordinate

                    YCo_ordinate = YDetailsStart

                    XAdd1 = 350
                    XAdd2 = 565

                End If

                ' Each particular is numbered with PrnSrNo and takes its text from grid column 10.
                e.Graphics.DrawString(Trim(PrnSrNo) & ". " & Trim(Grid.TextMatrix(intRow, 10)), MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                ' The amount from grid column 11 goes in a 100-wide box at the column's amount
                ' offset, drawn with the RightAline format.
                e.Graphics.DrawString(Trim(Grid.TextMatrix(intRow, 11)), MyFont, Brushes.Black, New RectangleF(LeftMarg + XAdd2, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                ' Column 8 holds "**" on rows that do not close a group. Any other value is that
                ' group's subtotal and marks the end of the group.
                If Trim(Grid.TextMatrix(intRow, 8)) <> "**" Then
                    MyFont = Nothing : MyFont = New Font("Verdana", 15, FontStyle.Underline Or FontStyle.Bold, GraphicsUnit.Pixel)
                    'equivalent or px
                    e.Graphics.DrawString("---Sub Total----------------", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                    ' The subtotal is passed through MFNum before drawing. It goes in the same box
                    ' position as the item amounts.
                    e.Graphics.DrawString(Trim(MFNum(Grid.TextMatrix(intRow, 8))), MyFont, Brushes.Black, New RectangleF(LeftMarg + XAdd2, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                    YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                    ' Draws the heading of the group that starts on the next row. The bound check
                    ' skips this after the last grid row, where intRow + 1 would be past the end.
                    If intRow + 1 < Grid.Rows Then
                        e.Graphics.DrawString("**" & Trim(Grid.TextMatrix(intRow + 1, 7)) & "**", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                    End If
                    ' Goes back to the regular font so the next particular is not drawn bold and
                    ' underlined.
                    MyFont = Nothing : MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
                    'equivalent or px
                End If
                intRow = intRow + 1
                PrnSrNo = PrnSrNo + 1
            End While

            ' After the loop Y is at the bottom of the right column, or of the only column if no
            ' switch happened. Taking the larger of the two keeps the footer below both. For
            ' example, a left end of 420 and a right end of 380 puts the footer at 420.
            If YDetailsEnd > YCo_ordinate Then
                YCo_ordinate = YDetailsEnd
            End If

            ' Both footer flags are set just before the test, so the footer block runs for every
            ' copy.
            IsPageFooter = True
            IsReportFooter = True

            If IsReportFooter Then
                e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                ' The pipe-separated labels head the five amount boxes drawn on the next line.
                e.Graphics.DrawString("Total Amount|   Concession| Deposited Amt.| Amt. To Be Deposited.|     Grand Total.", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                'equivalent or px
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                ' The amount row uses the Rupee Foradian font at the same 15 px size, and each
                ' value is prefixed with a backtick character.
                MyFont = Nothing : MyFont = New Font("Rupee Foradian", 15, FontStyle.Regular, GraphicsUnit.Pixel) 'equivalent or px

                ' The four amount boxes are each 105 wide, at offsets 0, 110, 235 and 420, and are
                ' drawn with the RightAline format.
                e.Graphics.DrawString("` " & Trim(txtTotalAmt.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)
                e.Graphics.DrawString("` " & Trim(txtConsession.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg + 110, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)
                e.Graphics.DrawString("` " & Trim(txtDepositedAmt.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg + 235, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)
                e.Graphics.DrawString("` " & Trim(txtBallanceAmt.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg + 420, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)
                MyFont = Nothing : MyFont = New Font("Rupee Foradian", 15, FontStyle.Bold, GraphicsUnit.Pixel)
                ' The amount being deposited gets a bold font and a wider 140 box at offset 520.
                ' It is the last value on the row.
                e.Graphics.DrawString("` " & Trim(txtDepositingAmt.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg + 520, YCo_ordinate, 140, MyFont.GetHeight(e.Graphics)), RightAline)

                ' This advance uses the height of the bold Rupee Foradian font, since that is the
                ' current font.
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                MyFont = Nothing : MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
                'equivalent or px
                e.Graphics.DrawString("Net Amount (In Words) : " & txtInWord.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)

                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("User's Name : " & txtUser.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1

                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                ' G__COMPANYNAME, G__COMPANYADDRESSLINE1 and G__COMPANYADDRESSLINE2 are shared
                ' globals, and are trimmed before drawing.
                e.Graphics.DrawString(Trim(G__COMPANYNAME), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)

                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                ' The address and "Authorised Signatory" share one line, with the signatory text
                ' 500 units to the right.
                e.Graphics.DrawString(Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Authorised Signatory", MyFont, Brushes.Black, LeftMarg + 500, YCo_ordinate)

                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            End If
            ' Hands over to the bottom copy within this same call. Raising the header and footer
            ' flags again makes the Section 2 block draw a full receipt.
            Section = 2
            IsReportHeader = True
            IsPageHeader = True
            IsReportFooter = True
        End If
        ' The bottom copy repeats the top layout without the background picture. It also counts
        ' drawn lines in LineNo.
        If Section = 2 Then

            If IsReportHeader Then
                MyFont = Nothing
                MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
                'equivalent or px
                HeightOfNextLine = MyFont.GetHeight(e.Graphics)
                LeftMarg = e.MarginBounds.Left
                ' Starts half a paper height below the top margin. For an A4 page of 1169
                ' hundredths of an inch and a top margin of 100, this gives 100 + 584.5 = 684.5.
                YCo_ordinate = e.MarginBounds.Top + (e.PageSettings.PaperSize.Height / 2)
                LinePerPage = 20
                LineNo = 0
                Page = 1
                ' Rewinding intRow to 1 makes the bottom copy print the same grid rows as the top
                ' copy.
                intRow = 1


                MyFont = Nothing : MyFont = New Font("Verdana", 20, FontStyle.Regular, GraphicsUnit.Pixel)
                'equivalent or px
                e.Graphics.DrawString("FEE RECEIPT (GEN)", MyFont, Brushes.Black, LeftMarg + 250, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                MyFont = Nothing : MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
                'equivalent or px
                e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Book No. : " & Trim(txtBookNo.Text) & "  Sr.No. : " & txtVSrNo.Text & _
                                                IIf(cmdPrint.Visible = True And (Trim(GetEnvironment("PRNDuplVchr", "**")) <> "Yes"), "    [Duplicate]", " "), _
                                                MyFont, Brushes.Black, LeftMarg, YCo_ordinate)

                e.Graphics.DrawString("Date : " & dtVoucherDate.Text, MyFont, Brushes.Black, LeftMarg + 510, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Registration Number : " & txtRegistrationNumber.Text & " [" & Trim(lblRegularPrivate.Text) & "]", _
                                                MyFont, Brushes.Black, LeftMarg, YCo_ordinate)

                e.Graphics.DrawString("Instalment : " & cmbInstallment.Text & " To " & cmbToInstallment.Text, _
                            MyFont, Brushes.Black, New RectangleF(LeftMarg + 240, YCo_ordinate, 430, MyFont.GetHeight(e.Graphics)), RightAline)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Student's Name : " & txtStudentName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Father's Name : " & txtFatherName.Text, _
                             MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Course : " & txtCourse.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Part : " & txtPart.Text, MyFont, Brushes.Black, LeftMarg + 360, YCo_ordinate)
                e.Graphics.DrawString("Section : " & txtSection.Text, MyFont, Brushes.Black, LeftMarg + 575, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)


                IsReportHeader = False
            End If

            If IsPageHeader Then
                Page = Page + 1
                LineNo = 0
                e.Graphics.DrawString("Particulars                                                                                           Amount(Rs.)", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                IsPageHeader = False
            End If

            ' Same two-column detail layout as the top copy, measured from this copy's own start
            ' height.
            YDetailsStart = YCo_ordinate
            If intRow < Grid.Rows Then
                MyFont = Nothing : MyFont = New Font("Verdana", 15, FontStyle.Underline Or FontStyle.Bold, GraphicsUnit.Pixel)
                'equivalent or px
                e.Graphics.DrawString("**" & Trim(Grid.TextMatrix(intRow, 7)) & "**", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                MyFont = Nothing : MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel) 'equivalent or px
            End If
            XAdd1 = 0
            XAdd2 = 200
            PrnSrNo = 1
            YDetailsEnd = 0
            While intRow < Grid.Rows
                ' Same half-way column switch as the top copy. For example, Grid.Rows = 10 gives a
                ' limit of 5, so rows 1 to 5 print on the left and rows 6 to 9 on the right.
                If intRow > (Grid.Rows / 2) And YDetailsEnd = 0 Then
                    YDetailsEnd = YCo_ordinate

                    YCo_ordinate = YDetailsStart

                    XAdd1 = 350
                    XAdd2 = 565

                End If

                e.Graphics.DrawString(Trim(PrnSrNo) & ". " & Trim(Grid.TextMatrix(intRow, 10)), MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                e.Graphics.DrawString(Trim(Grid.TextMatrix(intRow, 11)), MyFont, Brushes.Black, New RectangleF(LeftMarg + XAdd2, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                ' As in the top copy, any value other than "**" in column 8 closes a group with a
                ' subtotal line.
                If Trim(Grid.TextMatrix(intRow, 8)) <> "**" Then
                    MyFont = Nothing : MyFont = New Font("Verdana", 15, FontStyle.Underline Or FontStyle.Bold, GraphicsUnit.Pixel)
                    'equivalent or px
                    e.Graphics.DrawString("---Sub Total----------------", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                    e.Graphics.DrawString(Trim(MFNum(Grid.TextMatrix(intRow, 8))), MyFont, Brushes.Black, New RectangleF(LeftMarg + XAdd2, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                    YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                    If intRow + 1 < Grid.Rows Then
                        e.Graphics.DrawString("**" & Trim(Grid.TextMatrix(intRow + 1, 7)) & "**", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                    End If
                    MyFont = Nothing : MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
                    'equivalent or px
                End If
                intRow = intRow + 1
                PrnSrNo = PrnSrNo + 1
            End While

            ' Puts the footer below the longer of the two columns, as in the top copy.
            If YDetailsEnd > YCo_ordinate Then
                YCo_ordinate = YDetailsEnd
            End If

            IsPageFooter = True
            IsReportFooter = True

            ' The bottom copy's footer draws the same totals, words, user and company lines as the
            ' top copy.
            If IsReportFooter Then
                e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Total Amount|   Concession| Deposited Amt.| Amt. To Be Deposited.|     Grand Total.", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                'equivalent or px
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                MyFont = Nothing : MyFont = New Font("Rupee Foradian", 15, FontStyle.Regular, GraphicsUnit.Pixel) 'equivalent or px

                e.Graphics.DrawString("` " & Trim(txtTotalAmt.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)
                e.Graphics.DrawString("` " & Trim(txtConsession.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg + 110, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)
                e.Graphics.DrawString("` " & Trim(txtDepositedAmt.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg + 235, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)
                e.Graphics.DrawString("` " & Trim(txtBallanceAmt.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg + 420, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)
                MyFont = Nothing : MyFont = New Font("Rupee Foradian", 15, FontStyle.Bold, GraphicsUnit.Pixel)
                e.Graphics.DrawString("` " & Trim(txtDepositingAmt.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg + 520, YCo_ordinate, 140, MyFont.GetHeight(e.Graphics)), RightAline)

                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                MyFont = Nothing : MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
                'equivalent or px
                e.Graphics.DrawString("Net Amount (In Words) : " & txtInWord.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)

                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("User's Name : " & txtUser.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1

                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString(Trim(G__COMPANYNAME), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString(Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Authorised Signatory", MyFont, Brushes.Black, LeftMarg + 500, YCo_ordinate)

                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            End If
            Section = 3
        End If
        ' Runs after both blocks, whatever Section held on entry. Resetting Section and the flags
        ' here makes the next PrintPage call start again with the top copy and its background.
        Section = 1
        IsReportHeader = True
        IsPageHeader = True
        IsReportFooter = True
    End Sub


#End Region

End Class
