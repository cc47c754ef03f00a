' Prints a fee receipt as two identical copies side by side on one page, with the right copy
' shifted XAdd1 pixels from the left. One PrintPage handler draws, in order, a background picture
' read from the database, the header fields taken from the form's controls, the fee rows from Grid
' with their group sub totals, and then the totals and signature footer. Fields shared across the
' form (Section, the IsReportHeader/IsPageHeader/IsReportFooter flags, intRow and YCo_ordinate)
' carry the layout state. The handler resets the flags at its end so that the next print starts
' again with a header.
Imports ADODB
Imports System.Data.OleDb
Imports System.Drawing.Printing
Partial Public Class frmFeeReceipt_Gen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the whole receipt in a single call. It never sets e.HasMorePages, so each print job
    ''' ends after this one page. Every line is drawn twice: once at LeftMarg and once at LeftMarg +
    ''' XAdd1. After each line YCo_ordinate is advanced by the height of the font in use, so the
    ''' order of the blocks below sets their vertical position.
    ''' </summary>
    Private Sub PD_prnMod3(ByRef sender As Object, ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        Dim CmdPicture As OleDbCommand
        Dim RdrPicture As OleDbDataReader
        ' The receipt body is drawn only when Section is 1. The last lines of this handler set
        ' Section back to 1, so later calls pass this check as well.
        If Section = 1 Then
            ' The header runs only while IsReportHeader is True. It sets the flag to False once it
            ' is drawn, so the page header and the rows that follow do not repeat it.
            If IsReportHeader = True Then
                MyFont = Nothing
                MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
                HeightOfNextLine = MyFont.GetHeight(e.Graphics)
                LeftMarg = e.MarginBounds.Left
                YCo_ordinate = e.MarginBounds.Top
                LinePerPage = 20
                ' Horizontal offset of the right-hand copy. Every right-side DrawString adds it,
                ' so changing this value moves the whole second copy.
                XAdd1 = 425
                Page = 1
                ' Row 0 of Grid is skipped, and printing starts at row 1. intRow is shared state
                ' that the detail loop below advances.
                intRow = 1
                ' If reading the picture fails, the error is shown in a message box and printing
                ' continues without a background. The connection is closed after the Try block on
                ' both paths.
                Dim MyConnection As Object = New OleDbConnection
                MyConnection.ConnectionString = DatabaseLibrary.ConString
                MyConnection.Open()
                Try
                    ' The background is fetched by the fixed PictureID key and drawn before any
                    ' text, so all text lands on top of it.
                    CmdPicture = New OleDbCommand("Select Picture From P_UsedPicture Where PictureID='Bk_FeeReceipt_Ver'", MyConnection)
                    RdrPicture = CmdPicture.ExecuteReader()
                    If RdrPicture.Read Then
                        Using BkImage As Image = GetImageFromRawdata(CType(RdrPicture("Picture"), Byte()))
                            ' The image is stretched from the page origin to the full default
                            ' paper size of PD, not to the margin bounds. The Using block disposes
                            ' of it right after drawing.
                            e.Graphics.DrawImage(BkImage, 0, 0, PD.DefaultPageSettings.PaperSize.Width, PD.DefaultPageSettings.PaperSize.Height)
                        End Using
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                CmdPicture = Nothing
                RdrPicture = Nothing
                MyConnection.Close()
                MyFont = Nothing
                MyFont = New Font("Verdana", 14, FontStyle.Regular, GraphicsUnit.Pixel)


                e.Graphics.DrawString("FEE RECEIPT (GEN)", MyFont, Brushes.Black, LeftMarg + 100, YCo_ordinate)
                e.Graphics.DrawString("FEE RECEIPT (GEN) ", MyFont, Brushes.Black, LeftMarg + 100 + XAdd1, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                MyFont = Nothing
                MyFont = New Font("Verdana", 14, FontStyle.Regular, GraphicsUnit.Pixel)
                ' The "[Duplicate]" tag is added when cmdPrint is visible and the PRNDuplVchr
                ' setting, trimmed, is not "Yes". If the setting is "Yes", a single space is added
                ' instead. Because this uses And rather than AndAlso, GetEnvironment is called
                ' even when cmdPrint is hidden.
                e.Graphics.DrawString("Book No. : " & Trim(txtBookNo.Text) & "  Sr.No. : " & txtVSrNo.Text & IIf(cmdPrint.Visible = True And Trim(DatabaseLibrary.GetEnvironment("PRNDuplVchr", "**")) <> "Yes", "    [Duplicate]", " "), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Book No. : " & Trim(txtBookNo.Text) & "  Sr.No. : " & txtVSrNo.Text & IIf(cmdPrint.Visible = True And Trim(DatabaseLibrary.GetEnvironment("PRNDuplVchr", "**")) <> "Yes", "    [Duplicate]", " "), MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Date                     : " & dtVoucherDate.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Date                     : " & dtVoucherDate.Text, MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Registration Number : " & txtRegistrationNumber.Text & " [" & Trim(lblRegularPrivate.Text) & "]", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Registration Number : " & txtRegistrationNumber.Text & " [" & Trim(lblRegularPrivate.Text) & "]", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Instalment             : " & cmbInstallment.Text & " To " & cmbToInstallment.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Instalment             : " & cmbInstallment.Text & " To " & cmbToInstallment.Text, MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Student's Name : " & txtStudentName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Student's Name : " & txtStudentName.Text, MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Father's Name   : " & txtFatherName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Father's Name   : " & txtFatherName.Text, MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Course             : " & txtCourse.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Course             : " & txtCourse.Text, MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Part : " & Trim(txtPart.Text) & "     Section : " & txtSection.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Part : " & Trim(txtPart.Text) & "     Section : " & txtSection.Text, MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                MyFont = Nothing
                MyFont = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Pixel)
                'Check if Print Subject on Voucher is active Then
                If DatabaseLibrary.IsPrintSubjectsOnVoucher(strCourseCode, bytePartSeqNo) = True Then
                    ' Part n is mapped to semesters 2n-1 and 2n. For example, bytePartSeqNo = 2
                    ' looks up semesters 3 and 4, and the label becomes "SEM-3:…" and "SEM-4:…" on
                    ' two lines.
                    sub1 = DatabaseLibrary.getSubjectListChoosen(CLng(Val(txtRegistrationNumber.Text)), bytePartSeqNo, (bytePartSeqNo * 2) - 1)
                    sub2 = DatabaseLibrary.getSubjectListChoosen(CLng(Val(txtRegistrationNumber.Text)), bytePartSeqNo, (bytePartSeqNo * 2))
                    If Trim(sub1) = "" And Trim(sub2) = "" Then
                        ' When both semester lists are blank, a lookup with 0 fetches a list for
                        ' the whole part. It is labelled with the part, for example "Part-2:".
                        sub1 = DatabaseLibrary.getSubjectListChoosen(CLng(Val(txtRegistrationNumber.Text)), bytePartSeqNo, 0)
                        subject = "Part-" & bytePartSeqNo & ":" & sub1
                    Else
                        subject = "SEM-" & (bytePartSeqNo * 2) - 1 & ":" & sub1 & vbNewLine & "SEM-" & bytePartSeqNo * 2 & ":" & sub2
                    End If
                    ' The 375 by 50 layout rectangle wraps long subject lists. Any text that does
                    ' not fit in that box is clipped.
                    e.Graphics.DrawString("Sub. : " & Trim(subject), MyFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 375, 50))
                    e.Graphics.DrawString("Sub. : " & Trim(subject), MyFont, Brushes.Black, New RectangleF(LeftMarg + XAdd1, YCo_ordinate, 375, 50))
                End If
                ' Y moves past the 50 high subject box and two lines whether or not subjects were
                ' printed. The rows below therefore keep the same position on the background.
                YCo_ordinate += 50
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                MyFont = Nothing
                MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)

                e.Graphics.DrawString("=========================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("=========================", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                IsReportHeader = False
            End If

            '----------------------------------------------------
            If IsPageHeader = True Then
                ' The page header counts pages here. Page starts at 1 in the report header, so the
                ' first page header sets it to 2.
                Page = Page + 1
                MyFont = Nothing
                MyFont = New Font("Verdana", 15, FontStyle.Bold, GraphicsUnit.Pixel)
                e.Graphics.DrawString("Particulars                    Amount(Rs.)", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Particulars                    Amount(Rs.)", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                MyFont = Nothing
                MyFont = New Font("Verdana", 14, FontStyle.Regular, GraphicsUnit.Pixel)
                e.Graphics.DrawString("=========================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("=========================", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                IsPageHeader = False
            End If

            '------------------------------------------------
            YDetailsStart = YCo_ordinate

            ' The heading of the first fee group is read from column 7 of the current row, but
            ' only if any rows remain.
            If intRow < Grid.Rows Then
                MyFont = Nothing
                MyFont = New Font("Verdana", 14, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Pixel)
                e.Graphics.DrawString("**" & Trim(Grid.TextMatrix(intRow, 7)) & "**", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("**" & Trim(Grid.TextMatrix(intRow, 7)) & "**", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)

                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                MyFont = Nothing
                MyFont = New Font("Verdana", 14, FontStyle.Regular, GraphicsUnit.Pixel)
            End If

            PrnSrNo = 1
            ' Prints every remaining row on this one page, with no check against the page height
            ' or LinePerPage. Column 10 holds the particular and column 11 holds the amount, which
            ' is right-aligned in a 100-wide box at LeftMarg + 200. PrnSrNo is not reset between
            ' groups, so the numbering runs across all groups.
            Do While intRow < Grid.Rows
                e.Graphics.DrawString(Trim(CStr(PrnSrNo)) & ". " & Trim(Grid.TextMatrix(intRow, 10)), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString(Trim(Grid.TextMatrix(intRow, 11)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 200, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                e.Graphics.DrawString(Trim(CStr(PrnSrNo)) & ". " & Trim(Grid.TextMatrix(intRow, 10)), MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                e.Graphics.DrawString(Trim(Grid.TextMatrix(intRow, 11)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 200 + XAdd1, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                ' Column 8 holds "**" on rows inside a group. Any other value marks the last row
                ' of a group and is converted with CDbl as that group's sub total, so a
                ' non-numeric value there raises an error. For example, rows with column 8 values
                ' "**", "**", "500" print items 1 to 3 and then a Sub Total of 500.
                If Trim(Grid.TextMatrix(intRow, 8)) <> "**" Then
                    MyFont = Nothing
                    MyFont = New Font("Verdana", 14, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Pixel)
                    e.Graphics.DrawString("---Sub Total----------------", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                    e.Graphics.DrawString(Trim(MFNum(CDbl(Grid.TextMatrix(intRow, 8)))), MyFont, Brushes.Black, New RectangleF(LeftMarg + 200, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)

                    e.Graphics.DrawString("---Sub Total----------------", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                    e.Graphics.DrawString(Trim(MFNum(CDbl(Grid.TextMatrix(intRow, 8)))), MyFont, Brushes.Black, New RectangleF(LeftMarg + 200 + XAdd1, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)

                    YCo_ordinate += MyFont.GetHeight(e.Graphics)
                    ' After a sub total, the heading of the next group is printed from the
                    ' following row's column 7, unless this was the last row.
                    If intRow + 1 < Grid.Rows Then
                        e.Graphics.DrawString("**" & Trim(Grid.TextMatrix(intRow + 1, 7)) & "**", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                        e.Graphics.DrawString("**" & Trim(Grid.TextMatrix(intRow + 1, 7)) & "**", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                        YCo_ordinate += MyFont.GetHeight(e.Graphics)
                    End If
                    MyFont = Nothing
                    MyFont = New Font("Verdana", 14, FontStyle.Regular, GraphicsUnit.Pixel)
                End If
                intRow = intRow + 1
                PrnSrNo = PrnSrNo + 1
            Loop
            ' Both flags are set True just before the check, so the footer is drawn on every pass
            ' that reaches here.
            IsPageFooter = True
            IsReportFooter = True
            If IsReportFooter = True Then
                e.Graphics.DrawString("=========================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("=========================", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("   Concession |                   Grand Total.", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("   Concession |                   Grand Total.", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                MyFont = Nothing
                ' The amounts are drawn with a leading backtick in the font named "Rupee
                ' Foradian". The concession goes in a 105-wide right-aligned box at the left edge.
                MyFont = New Font("Rupee Foradian", 14, FontStyle.Regular, GraphicsUnit.Pixel)
                e.Graphics.DrawString("` " & Trim(txtConsession.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)
                e.Graphics.DrawString("` " & Trim(txtConsession.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg + XAdd1, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)

                MyFont = Nothing
                MyFont = New Font("Rupee Foradian", 14, FontStyle.Bold, GraphicsUnit.Pixel)
                ' The grand total shares a line with the concession, at offset 160 in a 140-wide
                ' box. For this reason Y is advanced only once, after both are drawn.
                e.Graphics.DrawString("` " & Trim(txtDepositingAmt.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg + 160, YCo_ordinate, 140, MyFont.GetHeight(e.Graphics)), RightAline)
                e.Graphics.DrawString("` " & Trim(txtDepositingAmt.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg + 160 + XAdd1, YCo_ordinate, 140, MyFont.GetHeight(e.Graphics)), RightAline)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                MyFont = Nothing
                MyFont = New Font("Verdana", 10, FontStyle.Bold, GraphicsUnit.Pixel)
                ' The amount in words is followed by an extra blank line before the user and
                ' company details.
                e.Graphics.DrawString("" & txtInWord.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("" & txtInWord.Text, MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                MyFont = Nothing
                MyFont = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Pixel)

                e.Graphics.DrawString("User's Name : " & txtUser.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("User's Name : " & txtUser.Text, MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                ' The company name and address come from the shared G__ values and are drawn in
                ' the 10 pixel regular font.
                e.Graphics.DrawString(Trim(G__COMPANYNAME), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString(Trim(G__COMPANYNAME), MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString(Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString(Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                MyFont = Nothing
                MyFont = New Font("Verdana", 14, FontStyle.Bold, GraphicsUnit.Pixel)
                ' The signature caption is indented 150 pixels in each copy, after a blank line
                ' left by the address block.
                e.Graphics.DrawString("Authorised Signatory", MyFont, Brushes.Black, LeftMarg + 150, YCo_ordinate)
                e.Graphics.DrawString("Authorised Signatory", MyFont, Brushes.Black, LeftMarg + 150 + XAdd1, YCo_ordinate)
                YCo_ordinate += MyFont.GetHeight(e.Graphics)
            End If
        End If
        ' This block lies outside the Section check and runs whenever the FeeRecDupType setting is
        ' "3 Copies". It continues from the current Y, one line height plus 20 pixels below the
        ' footer. The two columns carry different content here: book number, date and totals go on
        ' the right, while student details go on the left.
        If Trim(DatabaseLibrary.GetEnvironment("FeeRecDupType", "**")) = "3 Copies" Then
            MyFont = Nothing
            MyFont = New Font("Verdana", 14, FontStyle.Regular, GraphicsUnit.Pixel)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics) + 20
            ' This separator is drawn only on the right, above the repeated book and date lines.
            ' The separator further down spans both columns.
            e.Graphics.DrawString("=========================", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Book No. : " & Trim(txtBookNo.Text) & "  Sr.No. : " & txtVSrNo.Text & IIf(cmdPrint.Visible = True And Trim(DatabaseLibrary.GetEnvironment("PRNDuplVchr", "**")) <> "Yes", "    [Duplicate]", " "), MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Date                     : " & dtVoucherDate.Text, MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Registration Number : " & txtRegistrationNumber.Text & " [" & Trim(lblRegularPrivate.Text) & "]", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Instalment             : " & cmbInstallment.Text & " To " & cmbToInstallment.Text, MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("=========================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("=========================", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Student's Name : " & txtStudentName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            ' The student's name on the left and the totals caption on the right share one line.
            e.Graphics.DrawString("   Concession |                   Grand Total.", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Father's Name   : " & txtFatherName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)

            MyFont = Nothing
            MyFont = New Font("Rupee Foradian", 14, FontStyle.Regular, GraphicsUnit.Pixel)
            ' The concession and grand total go on the right, level with the father's name, in the
            ' same boxes and font as the main footer.
            e.Graphics.DrawString("` " & Trim(txtConsession.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg + XAdd1, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)

            MyFont = Nothing
            MyFont = New Font("Rupee Foradian", 14, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString("` " & Trim(txtDepositingAmt.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg + 160 + XAdd1, YCo_ordinate, 140, MyFont.GetHeight(e.Graphics)), RightAline)

            MyFont = Nothing
            MyFont = New Font("Verdana", 14, FontStyle.Regular, GraphicsUnit.Pixel)
            ' Y is advanced here after switching back to the 14 pixel font. The font's line height
            ' is used instead of the taller bold amount line.
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Course             : " & txtCourse.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            MyFont = Nothing
            MyFont = New Font("Verdana", 10, FontStyle.Bold, GraphicsUnit.Pixel)
            ' The amount in words is drawn on the same line as the course. Y is not advanced
            ' between the two, and the 10 pixel bold font is used only for this text.
            e.Graphics.DrawString("" & txtInWord.Text, MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)


            MyFont = Nothing
            MyFont = New Font("Verdana", 14, FontStyle.Regular, GraphicsUnit.Pixel)
            ' Y is advanced with the 14 pixel font restored, so the Part and Section line sits one
            ' regular line below.
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Part : " & Trim(txtPart.Text) & "     Section : " & txtSection.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("=========================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

        End If

        ' Resets the shared state so the next print again draws the report and page headers and
        ' the footer. intRow and Page are set again only inside the report header.
        Section = 1
        IsReportHeader = True
        IsPageHeader = True
        IsReportFooter = True
    End Sub


End Class
