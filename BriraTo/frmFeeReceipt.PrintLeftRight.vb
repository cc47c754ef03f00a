' Prints one fee receipt per page event as two identical copies side by side, with each line drawn
' at LeftMarg and again at LeftMarg + XAdd1. PD_prnMod3 keeps its layout state in class fields
' shared between calls: Section, the IsReportHeader/IsPageHeader/IsReportFooter flags, the running
' YCo_ordinate, the grid cursor intRow and the current MyFont. Drawing runs top to bottom in a
' fixed order: the database background image, the student header, the optional subject list, the
' fee rows from Grid with group subtotals, then the totals footer. When the FeeRecDupType setting
' is "3 Copies", a condensed third copy is added below. The flags are restored at the end, so the
' next page event draws a complete receipt again.
#Region "IMPORTS..."
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports BriraTo.DatabaseLibrary
Imports System.Drawing.Printing
Imports System.Data.OleDb
#End Region

Partial Public Class frmFeeReceipt
	Inherits System.Windows.Forms.Form

#Region "  Preview print Procedures.........  "

    'Advantage of plain print
    'Pages will be set according to height of each voucher.
    Private Sub PD_prnMod3(ByRef sender As Object, ByRef e As Printing.PrintPageEventArgs)
        Dim cmd As OleDbCommand
        Dim rs As OleDbDataReader
        Dim con As Object

        'Section = 0 -> Body
        'Section = 1 -> Header of Voucher
        'Section = 2 -> Footer of Voucher
        'Section = 3 -> Body of Voucher
        '-----------------------------------------------------------------------------------------------
        'Section = 0 -> Body
        '-----------------------------------------------------------------------------------------------

        If Section = 1 Then

            '-----------------------------------------------------------------------------------------------
            'Section = 1 -> Header of Voucher
            '-----------------------------------------------------------------------------------------------

            If IsReportHeader = True Then
                '-----------------------------------------------------------------------------------------------
                'Initialitional part 
                '-----------------------------------------------------------------------------------------------
                'load font
                MyFont = Nothing
                ' The report header block runs only while IsReportHeader is True. It sets the
                ' starting layout: the left margin, the top y, and XAdd1 = 425 as the horizontal
                ' offset of the right-hand copy. For example, with a left margin of 100 the left
                ' copy starts at x 100 and the right copy at x 525.
                MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
                HeightOfNextLine = MyFont.GetHeight(e.Graphics)
                '-----------------------------------------------------------------------------------------inital value
                LeftMarg = e.MarginBounds.Left
                YCo_ordinate = e.MarginBounds.Top
                LinePerPage = 20 'lines on each page on printout paper
                XAdd1 = 425 'adding left margin

                ' intRow starts at 1, so the fee loop never reads Grid row 0. intRow is reset only
                ' here, so each fresh receipt starts again from the first data row.
                Page = 1
                intRow = 1
                ' The connection is opened just to fetch the background picture and is closed
                ' right after the Try block, before any text is drawn.
                con = New OleDb.OleDbConnection
                With con
                    .ConnectionString = ConString
                    .Open()
                End With
                Try
                    ' Looks up the fixed picture id Bk_FeeReceipt_Ver. If no row matches, Read
                    ' returns False and the receipt prints with no background.
                    cmd = New OleDbCommand("Select Picture From P_UsedPicture Where PictureID='" & "Bk_FeeReceipt_Ver" & "'", CType(con, OleDb.OleDbConnection))
                    rs = cmd.ExecuteReader
                    If rs.Read = True Then
                        ' The Using block disposes the image as soon as it has been drawn.
                        Using BkImage As Image = GetImageFromRawdata(CType(rs("Picture"), Byte()))
                            ' The image is stretched from the page origin to the full default
                            ' paper size. It is drawn before any text so that every later string
                            ' lands on top of it.
                            e.Graphics.DrawImage(BkImage, 0, 0, PD.DefaultPageSettings.PaperSize.Width, PD.DefaultPageSettings.PaperSize.Height)
                        End Using
                    End If
                Catch ex As Exception
                    ' A failure while reading or drawing the picture only shows a message box.
                    ' Printing then carries on without the background.
                    MsgBox(ex.Message)
                End Try
                cmd = Nothing
                rs = Nothing
                con.Close()
                '-----------------------------------------------------------------------------------------------
                'Device Depended Part    [ Graphics ]
                '-----------------------------------------------------------------------------------------------
                MyFont = Nothing
                MyFont = New Font("Verdana", 14, FontStyle.Regular, GraphicsUnit.Pixel)
                ' The title is indented 100 units inside each copy.
                e.Graphics.DrawString("FEE RECEIPT ", MyFont, Brushes.Black, LeftMarg + 100, YCo_ordinate)
                e.Graphics.DrawString("FEE RECEIPT ", MyFont, Brushes.Black, LeftMarg + 100 + XAdd1, YCo_ordinate)

                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                '-----------------------------------------------------------------------------------------------

                '-----------------------------------------------------------------------------------------------
                'Line to draw
                '-----------------------------------------------------------------------------------------------
                MyFont = Nothing
                MyFont = New Font("Verdana", 14, FontStyle.Regular, GraphicsUnit.Pixel)
                ' This is a second line-height step after the title, which leaves one blank line
                ' before the student details.
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                'For drawing body, Reset font and add height.

                e.Graphics.DrawString("Book No. : " & Trim(txtBookNo.Text) & "  Sr.No. : " & txtVSrNo.Text & IIf(cmdPrint.Visible = True And Trim(DatabaseLibrary.GetEnvironment("PRNDuplVchr", "**")) <> "Yes", "    [Duplicate]", " "), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                ' "[Duplicate]" is added when the print button is visible and the PRNDuplVchr
                ' setting is not "Yes". Otherwise a single space is appended.
                e.Graphics.DrawString("Book No. : " & Trim(txtBookNo.Text) & "  Sr.No. : " & txtVSrNo.Text & IIf(cmdPrint.Visible = True And Trim(DatabaseLibrary.GetEnvironment("PRNDuplVchr", "**")) <> "Yes", "    [Duplicate]", " "), MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("Date                     : " & dtVoucherDate.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Date                     : " & dtVoucherDate.Text, MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("Registration Number : " & txtRegistrationNumber.Text & " [" & Trim(lblRegularPrivate.Text) & "]", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Registration Number : " & txtRegistrationNumber.Text & " [" & Trim(lblRegularPrivate.Text) & "]", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("Instalment             : " & cmbInstallment.Text & " To " & cmbToInstallment.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Instalment             : " & cmbInstallment.Text & " To " & cmbToInstallment.Text, MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("Student's Name : " & txtStudentName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Student's Name : " & txtStudentName.Text, MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("Father's Name   : " & txtFatherName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Father's Name   : " & txtFatherName.Text, MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("Course             : " & txtCourse.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Course             : " & txtCourse.Text, MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("Part : " & Trim(txtPart.Text) & "     Section : " & txtSection.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Part : " & Trim(txtPart.Text) & "     Section : " & txtSection.Text, MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                'Subject List printing on voucher
                'Change font size and print subject list on voucher
                MyFont = Nothing
                MyFont = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Pixel)
                ' For part sequence n, the subjects of semesters 2n-1 and 2n are fetched. For
                ' example, part 2 fetches semesters 3 and 4 and labels them SEM-3 and SEM-4.
                If IsPrintSubjectsOnVoucher(strCourseCode, bytePartSeqNo) = True Then
                    'subject print on fee voucher as per sem wise
                    sub1 = getSubjectListChoosen(Val(txtRegistrationNumber.Text), bytePartSeqNo, ((bytePartSeqNo * 2) - 1))
                    sub2 = getSubjectListChoosen(Val(txtRegistrationNumber.Text), bytePartSeqNo, (bytePartSeqNo * 2))
                    ' If both semester lists are blank, the list is fetched again with semester 0
                    ' and shown under a single "Part-n" label.
                    If Trim(sub1) = "" And Trim(sub2) = "" Then
                        sub1 = getSubjectListChoosen(Val(txtRegistrationNumber.Text), bytePartSeqNo, 0)
                        subject = "Part-" & bytePartSeqNo & ":" & sub1
                    Else
                        subject = "SEM-" & bytePartSeqNo * 2 - 1 & ":" & sub1 & vbCrLf & "SEM-" & bytePartSeqNo * 2 & ":" & sub2
                    End If
                    ' The text is drawn into a 375 by 50 box, so it wraps inside the box and is
                    ' clipped beyond it. Because 375 is less than the 425 offset, the left box
                    ' ends 50 units before the right copy begins.
                    e.Graphics.DrawString("Sub. : " & Trim(subject), MyFont, Brushes.Black, (New RectangleF(LeftMarg, YCo_ordinate, 375, 50)))
                    e.Graphics.DrawString("Sub. : " & Trim(subject), MyFont, Brushes.Black, (New RectangleF(LeftMarg + XAdd1, YCo_ordinate, 375, 50)))
                End If

                ' Y moves down past the 50 high subject box and two 10px lines whether or not
                ' subjects were printed, so the fee table starts at the same height either way.
                YCo_ordinate = YCo_ordinate + 50

                'For serial posion
                'spaces added
                'For drawing Body, set font posion and height.
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                ' Two steps of the 10px font's line height leave a small gap under the subject box
                ' before the ruling line.
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                '-----------------------------------------------------------------------------------------------
                'set font for next page

                MyFont = Nothing
                MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
                e.Graphics.DrawString("=========================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("=========================", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                ' Clearing the flag means the header would not be drawn again until the reset at
                ' the end of the method.
                IsReportHeader = False
            End If
            ' The column heading block increments Page. On a fresh receipt Page was set to 1 in
            ' the report header, so it reads 2 after this block.
            If IsPageHeader = True Then
                '-----------------------------------------------------------------------------------------------
                'Page Header
                '-----------------------------------------------------------------------------------------------
                Page = Page + 1
                MyFont = Nothing
                MyFont = New Font("Verdana", 15, FontStyle.Bold, GraphicsUnit.Pixel)
                e.Graphics.DrawString("Particulars                    Amount(Rs.)", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Particulars                    Amount(Rs.)", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                MyFont = Nothing
                MyFont = New Font("Verdana", 14, FontStyle.Regular, GraphicsUnit.Pixel)
                e.Graphics.DrawString("=========================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("=========================", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                IsPageHeader = False
            End If

            ' Records the y position where the fee rows begin.
            YDetailsStart = YCo_ordinate

            ' The first row's group name, from column 7, is drawn as a bold underlined heading,
            ' but only if any data rows remain.
            If intRow < Grid.Rows Then

                MyFont = Nothing
                MyFont = New Font("Verdana", 14, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Pixel)
                e.Graphics.DrawString("**" & Trim(Grid.TextMatrix(intRow, 7)) & "**", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("**" & Trim(Grid.TextMatrix(intRow, 7)) & "**", MyFont, Brushes.Black, (LeftMarg + XAdd1), YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                MyFont = Nothing
                MyFont = New Font("Verdana", 14, FontStyle.Regular, GraphicsUnit.Pixel)

            End If
            ' Serial numbers restart at 1 on each call. They keep counting across groups, because
            ' no subtotal resets them.
            PrnSrNo = 1
            Do While intRow < Grid.Rows
                '-----------------------------------------------------------------------------------------------
                'Print Details
                '-----------------------------------------------------------------------------------------------
                e.Graphics.DrawString(Trim(PrnSrNo) & ". " & Trim(Grid.TextMatrix(intRow, 10)), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                ' Amounts are drawn right-aligned in a 100-wide box from LeftMarg + 200. This puts
                ' the right edge of the amount column at LeftMarg + 300 in the left copy and at
                ' LeftMarg + 725 in the right copy.
                e.Graphics.DrawString(Trim(Grid.TextMatrix(intRow, 11)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 200, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                e.Graphics.DrawString(Trim(PrnSrNo) & ". " & Trim(Grid.TextMatrix(intRow, 10)), MyFont, Brushes.Black, (LeftMarg + XAdd1), YCo_ordinate)
                e.Graphics.DrawString(Trim(Grid.TextMatrix(intRow, 11)), MyFont, Brushes.Black, New RectangleF((LeftMarg + 200) + XAdd1, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                ' In column 8, "**" marks a row that does not close its group; any other text is
                ' taken as that group's subtotal. For example, if rows 1 to 3 hold "**", "**" and
                ' "1500", the receipt prints items 1, 2 and 3, then "Sub Total 1500", then row 4's
                ' group heading.
                If Trim(Grid.TextMatrix(intRow, 8)) <> "**" Then
                    'Print Sub total and sub total amount
                    MyFont = Nothing
                    MyFont = New Font("Verdana", 14, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Pixel)
                    e.Graphics.DrawString("---Sub Total----------------", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                    ' MFNum formats the subtotal text from column 8 before it is drawn in the same
                    ' right-aligned amount column.
                    e.Graphics.DrawString(Trim(MFNum(Grid.TextMatrix(intRow, 8))), MyFont, Brushes.Black, New RectangleF(LeftMarg + 200, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                    e.Graphics.DrawString("---Sub Total----------------", MyFont, Brushes.Black, (LeftMarg + XAdd1), YCo_ordinate)
                    e.Graphics.DrawString(Trim(MFNum(Grid.TextMatrix(intRow, 8))), MyFont, Brushes.Black, New RectangleF((LeftMarg + 200) + XAdd1, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                    YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                    ' This guard stops TextMatrix from reading past the last row when the final
                    ' row closes a group.
                    If intRow + 1 < Grid.Rows Then
                        e.Graphics.DrawString("**" & Trim(Grid.TextMatrix(intRow + 1, 7)) & "**", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                        e.Graphics.DrawString("**" & Trim(Grid.TextMatrix(intRow + 1, 7)) & "**", MyFont, Brushes.Black, (LeftMarg + XAdd1), YCo_ordinate)
                        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                    End If
                    ' The next group heading is drawn in the bold underlined subtotal font, and
                    ' after that the regular item font is restored.
                    MyFont = Nothing
                    MyFont = New Font("Verdana", 14, FontStyle.Regular, GraphicsUnit.Pixel)
                End If
                ' All remaining rows are drawn in this one call, so intRow ends equal to
                ' Grid.Rows.
                intRow = intRow + 1
                PrnSrNo = PrnSrNo + 1
            Loop

            ' Both footer flags are set just before the test, so the report footer below runs on
            ' every pass through the Section 1 block.
            IsPageFooter = True

            IsReportFooter = True

            If IsReportFooter = True Then

                '-----------------------------------------------------------------------------------------------
                'Report Footer
                '-----------------------------------------------------------------------------------------------

                e.Graphics.DrawString("=========================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                ' The footer continues in whatever font the last detail row left set, which is
                ' normally the regular 14px Verdana.
                e.Graphics.DrawString("=========================", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                ' The spacing in this heading line places "Concession" over the left box and
                ' "Grand Total." over the right box drawn on the next line.
                e.Graphics.DrawString("   Concession |                   Grand Total.", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("   Concession |                   Grand Total.", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)

                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                MyFont = Nothing
                MyFont = New Font("Rupee Foradian", 14, FontStyle.Regular, GraphicsUnit.Pixel)
                ' The concession is right-aligned in a 105-wide box starting at LeftMarg. The
                ' deposited amount is right-aligned in a 140-wide box starting at LeftMarg + 160,
                ' so it ends at LeftMarg + 300, in line with the item amounts above.
                e.Graphics.DrawString("` " & Trim(txtConsession.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)
                e.Graphics.DrawString("` " & Trim(txtConsession.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg + XAdd1, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)
                MyFont = Nothing
                MyFont = New Font("Rupee Foradian", 14, FontStyle.Bold, GraphicsUnit.Pixel)
                e.Graphics.DrawString("` " & Trim(txtDepositingAmt.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg + 160, YCo_ordinate, 140, MyFont.GetHeight(e.Graphics)), RightAline)
                e.Graphics.DrawString("` " & Trim(txtDepositingAmt.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg + 160 + XAdd1, YCo_ordinate, 140, MyFont.GetHeight(e.Graphics)), RightAline)

                ' The y step uses the height of the bold amount font, because both amounts share
                ' one line.
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                MyFont = Nothing
                MyFont = New Font("Verdana", 10, FontStyle.Bold, GraphicsUnit.Pixel)
                ' The amount in words is printed in a smaller 10px bold font on its own line.
                e.Graphics.DrawString("" & txtInWord.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("" & txtInWord.Text, MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                ' An extra line-height step leaves a blank line between the amount in words and
                ' the user and company lines.
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                MyFont = Nothing
                MyFont = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Pixel)
                e.Graphics.DrawString("User's Name : " & txtUser.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("User's Name : " & txtUser.Text, MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                ' The company name and both address lines come from the G__ globals and are
                ' trimmed before printing.
                e.Graphics.DrawString(Trim(G__COMPANYNAME), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString(Trim(G__COMPANYNAME), MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString(Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString(Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                ' A second step leaves a blank line before "Authorised Signatory", which is
                ' indented 150 units in each copy.
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                MyFont = Nothing
                MyFont = New Font("Verdana", 14, FontStyle.Bold, GraphicsUnit.Pixel)
                e.Graphics.DrawString("Authorised Signatory", MyFont, Brushes.Black, LeftMarg + 150, YCo_ordinate)
                e.Graphics.DrawString("Authorised Signatory", MyFont, Brushes.Black, LeftMarg + 150 + XAdd1, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            End If

            '-----------------------------------------------------------------------------------------------
        End If


        ' The condensed third copy is not inside the Section test, so it is added whenever the
        ' setting equals "3 Copies". It continues from the current y position, after a further
        ' line height plus a 20-unit gap.
        If Trim(DatabaseLibrary.GetEnvironment("FeeRecDupType", "**")) = "3 Copies" Then

            'Add Height
            MyFont = Nothing
            MyFont = New Font("Verdana", 14, FontStyle.Regular, GraphicsUnit.Pixel)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics) + 20
            ' The third copy's layout runs across both columns. The right column carries the book,
            ' date, registration and instalment lines and then the totals. The left column carries
            ' the student, father, course and part lines.
            e.Graphics.DrawString("=========================", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)       'With Defined Margin XAdd1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Book No. : " & Trim(txtBookNo.Text) & "  Sr.No. : " & txtVSrNo.Text & IIf(cmdPrint.Visible = True And Trim(DatabaseLibrary.GetEnvironment("PRNDuplVchr", "**")) <> "Yes", "    [Duplicate]", " "), MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Date                     : " & dtVoucherDate.Text, MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Registration Number : " & txtRegistrationNumber.Text & " [" & Trim(lblRegularPrivate.Text) & "]", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Instalment             : " & cmbInstallment.Text & " To " & cmbToInstallment.Text, MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("=========================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("=========================", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Student's Name : " & txtStudentName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            ' The student name on the left and the concession heading on the right share one line.
            ' The next line does the same pairing with the father's name and the two amounts.
            e.Graphics.DrawString("   Concession |                   Grand Total.", MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Father's Name   : " & txtFatherName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            MyFont = Nothing
            MyFont = New Font("Rupee Foradian", 14, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("` " & Trim(txtConsession.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg + XAdd1, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)
            MyFont = Nothing
            MyFont = New Font("Rupee Foradian", 14, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString("` " & Trim(txtDepositingAmt.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg + 160 + XAdd1, YCo_ordinate, 140, MyFont.GetHeight(e.Graphics)), RightAline)
            MyFont = Nothing
            MyFont = New Font("Verdana", 14, FontStyle.Regular, GraphicsUnit.Pixel)
            ' The y step after the amounts uses the 14px Verdana height, so that left column
            ' spacing matches the rest of this copy.
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Course             : " & txtCourse.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            MyFont = Nothing
            MyFont = New Font("Verdana", 10, FontStyle.Bold, GraphicsUnit.Pixel)
            ' The amount in words is drawn on the same line as the course.
            e.Graphics.DrawString("" & txtInWord.Text, MyFont, Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
            MyFont = Nothing
            MyFont = New Font("Verdana", 14, FontStyle.Regular, GraphicsUnit.Pixel)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Part : " & Trim(txtPart.Text) & "     Section : " & txtSection.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            ' The closing ruling is drawn only under the left column.
            e.Graphics.DrawString("=========================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
        End If

        'Reset for next page    one fee receipt for one page.
        Section = 1
        ' Every call ends by setting Section to 1 and raising the report header, page header and
        ' footer flags. The next page event then redraws a complete receipt, starting with the
        ' background image and intRow reset to 1.
        IsReportHeader = True
        IsPageHeader = True
        IsReportFooter = True

    End Sub
#End Region


End Class
