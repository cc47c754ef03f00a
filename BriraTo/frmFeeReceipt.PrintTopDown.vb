Partial Public Class frmFeeReceipt
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Prints both copies of the receipt in one PrintPage call. Section 1 draws the upper copy
	''' with the page background, and Section 2 draws the lower copy from mid-page. The two
	''' blocks repeat the same layout, so a change made in only one makes the copies differ. All
	''' position and flag state is kept in form fields, not locals.
	''' </summary>
	Private Sub PD_prnMod2(ByRef sender As Object, ByRef e As System.Drawing.Printing.PrintPageEventArgs)
		
		'------------------------------------------------------------------------------
		'- THIS PART HANDELS ALL THE SECTIONS . AND THE HANDELING IS DONE IN A DUFFERENT
		'- WAY FOR DUFFERENT SECTIONS.SAY IN SECTIONS 1 WE WILL BE PRINTING THE LIST
		'- OF THE EMPLOYEES SO WE HAVE TO SEE WHETHER WE HAVE COVERED ALL THE LISTS
		'------------------------------------------------------------------------------
		
		If Section = 1 Then
			'----------------------------------------------------------------
			'- THIS PART HANDELS ALL THE REPORT HEADER FOR SECTION 1
			'- THE CONDITION IS USED TO HAVE THE REPORT HEADING JUST ONCE IN
			'- REPORT FOR A SPECIFIC SECTION
			'----------------------------------------------------------------
			If IsReportHeader Then
				
				MyFont = Nothing
				MyFont = New System.Drawing.Font("Verdana", 15, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
				HeightOfNextLine = MyFont.GetHeight(e.Graphics) '
				LeftMarg = e.MarginBounds.Left
				' The upper copy starts at the top margin. Every later line is placed by
				' adding the current font's height to YCo_ordinate, so changing a font size
				' moves everything below it.
				YCo_ordinate = e.MarginBounds.Top
				
				LinePerPage = 20
				
				Page = 1
				' Fee rows start at 1, so row 0 of Grid is never printed.
				intRow = 1
				
				Dim Cmd As OleDb.OleDbCommand
				Dim CRs As OleDb.OleDbDataReader
				
				Dim Cn As New OleDb.OleDbConnection
				Cn.ConnectionString = ConString
				Cn.Open()
				
				'- Get Bkgd Picture
				Try
					
					' The picture is looked up by a fixed ID. If no row matches, the page
					' prints without a background.
					Cmd = New OleDb.OleDbCommand("Select Picture From P_UsedPicture Where PictureID='Bk_FeeReceipt_Hor'", Cn)
					
					CRs = Cmd.ExecuteReader
					If CRs.Read Then
						
						' The image is stretched over the whole paper from the origin, so it
						' sits under both copies and the lower copy draws none of its own. It
						' is drawn before any text so the text prints on top.
						Using BkImage As System.Drawing.Image = CommonLibrary.GetImageFromRawdata(CRs.Item("Picture"))
							e.Graphics.DrawImage(BkImage, 0, 0, PD.DefaultPageSettings.PaperSize.Width, PD.DefaultPageSettings.PaperSize.Height)
						End Using
					End If
				Catch excp As Exception
					' A failure while reading the picture shows its message, and printing
					' carries on without a background.
					MsgBox(excp.Message)
				End Try
				Cmd = Nothing
				CRs = Nothing
				Cn.Close()
				
				MyFont = Nothing
				MyFont = New System.Drawing.Font("Verdana", 20, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
				
				e.Graphics.DrawString("FEE RECEIPT ", MyFont, System.Drawing.Brushes.Black, LeftMarg + 250, YCo_ordinate)
				'==== Increment Line No
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				'=====================================================
				
				MyFont = Nothing
				MyFont = New System.Drawing.Font("Verdana", 15, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
				e.Graphics.DrawString("=====================================================", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				
				' [Duplicate] is added when cmdPrint is visible, unless the PRNDuplVchr
				' setting is "Yes".
				e.Graphics.DrawString("Book No. : " & Trim(txtBookNo.Text) & "  Sr.No. : " & txtVSrNo.Text & IIf(cmdPrint.Visible And Not Trim(GetEnvironment("PRNDuplVchr", "**")) = "Yes", "    [Duplicate]", " "), MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				'=================================================================
				' Height of DateLine should be 1, as it is Printed after Another Control "Book No"
				'=================================================
				e.Graphics.DrawString("Date : " & dtVoucherDate.Text, MyFont, System.Drawing.Brushes.Black, LeftMarg + 510, YCo_ordinate)
				'==== Increment Line No
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				
				e.Graphics.DrawString("Registration Number : " & txtRegistrationNumber.Text & " [" & Trim(lblRegularPrivate.Text) & "]", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				
				
				' Instalment shares the registration line, and Y advances only after both are
				' drawn.
				e.Graphics.DrawString("Instalment : " & cmbInstallment.Text & " To " & cmbToInstallment.Text, MyFont, System.Drawing.Brushes.Black, New System.Drawing.RectangleF(LeftMarg + 240, YCo_ordinate, 430, MyFont.GetHeight(e.Graphics)), RightAline)
				
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				
				e.Graphics.DrawString("=====================================================", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				
				
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				
				e.Graphics.DrawString("Student's Name : " & txtStudentName.Text, MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				'==== Increment Line No
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				
				e.Graphics.DrawString("Father's Name : " & txtFatherName.Text, MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				'==== Increment Line No
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				
				e.Graphics.DrawString("Course : " & txtCourse.Text, MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				e.Graphics.DrawString("Part : " & txtPart.Text, MyFont, System.Drawing.Brushes.Black, LeftMarg + 360, YCo_ordinate)
				e.Graphics.DrawString("Section : " & txtSection.Text, MyFont, System.Drawing.Brushes.Black, LeftMarg + 575, YCo_ordinate)
				'==== Increment Line No
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				
				e.Graphics.DrawString("=====================================================", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				
				' Stop Printing Report Header for this section
				IsReportHeader = False
			End If
			'----------------------------------------------------------------
			'- THIS PART HANDELS ALL THE PAGE HEADER FOR THIS REPORT SECTION
			'-
			'----------------------------------------------------------------
			If IsPageHeader Then
				Page = Page + 1
				' MyFont is still the 15-pixel regular face left by the header block, and this
				' header depends on that.
				e.Graphics.DrawString("Particulars                                                                                           Amount(Rs.)", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				'==== Increment Line No
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				'==== Increment Line No
				e.Graphics.DrawString("=====================================================", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				IsPageHeader = False
				
			End If
			
			'IF CONDITION FOR HALF PAGE LIST
			YDetailsStart = YCo_ordinate
			
			' Only the first group's heading is drawn here, always in the left column; later
			' headings follow each subtotal. With no rows past row 0, no fee lines are listed
			' and the totals still print.
			If intRow < Grid.Rows Then
				MyFont = Nothing
				MyFont = New System.Drawing.Font("Verdana", 15, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Pixel)
				e.Graphics.DrawString("**" & Trim(Grid.get_TextMatrix(intRow, 7)) & "**", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				
				MyFont = Nothing
				MyFont = New System.Drawing.Font("Verdana", 15, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
			End If
			' These are the left column's offsets for the item text and the amount; the switch
			' inside the loop moves them to 350 and 565.
			XAdd1 = 0
			XAdd2 = 200
			' Serial numbers restart at 1 for each copy and run on across both columns.
			PrnSrNo = 1
			YDetailsEnd = 0
			While intRow < Grid.Rows
				' Once intRow passes half the row count, the remaining rows go in a right-hand
				' column that starts back at YDetailsStart. "/" is floating division: with
				' Grid.Rows = 11, half is 5.5, so rows 1 to 5 fill the left column and rows 6
				' to 10 the right. YDetailsEnd = 0 marks that the switch has not happened yet,
				' so it fires only once.
				If intRow > Grid.Rows / 2 And YDetailsEnd = 0 Then
					YDetailsEnd = YCo_ordinate
					YCo_ordinate = YDetailsStart
					XAdd1 = 350
					XAdd2 = 565
				End If
				
				e.Graphics.DrawString(Trim(CStr(PrnSrNo)) & ". " & Trim(Grid.get_TextMatrix(intRow, 10)), MyFont, System.Drawing.Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
				' Amounts go in a 100-wide box at XAdd2, which is 200 in the left column and
				' 565 in the right, so right-column amounts end 665 past the margin.
				e.Graphics.DrawString(Trim(Grid.get_TextMatrix(intRow, 11)), MyFont, System.Drawing.Brushes.Black, New System.Drawing.RectangleF(LeftMarg + XAdd2, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
				
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				' Column 8 holds "**" on a row inside a group and the group's subtotal on the
				' group's last row. Any other text there must be numeric for CDbl.
				If Trim(Grid.get_TextMatrix(intRow, 8)) <> "**" Then
					
					MyFont = Nothing
					MyFont = New System.Drawing.Font("Verdana", 15, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Pixel)
					e.Graphics.DrawString("---Sub Total----------------", MyFont, System.Drawing.Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
					e.Graphics.DrawString(Trim(MFNum(CDbl(Grid.get_TextMatrix(intRow, 8)))), MyFont, System.Drawing.Brushes.Black, New System.Drawing.RectangleF(LeftMarg + XAdd2, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
					
					YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
					
					If intRow + 1 < Grid.Rows Then
						' The next group's heading is drawn in the current column, before the
						' column switch is checked for the next row, and it is still bold and
						' underlined.
						e.Graphics.DrawString("**" & Trim(Grid.get_TextMatrix(intRow + 1, 7)) & "**", MyFont, System.Drawing.Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
						YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
					End If
					
					
					MyFont = Nothing
					MyFont = New System.Drawing.Font("Verdana", 15, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
				End If
				intRow = intRow + 1
				PrnSrNo = PrnSrNo + 1
			End While
			
			
			' Printing continues below whichever column is longer. The left column's end was
			' kept in YDetailsEnd and the right column's end is the current Y. If the switch
			' never happened, YDetailsEnd is 0 and Y stays where it is.
			If YDetailsEnd > YCo_ordinate Then
				YCo_ordinate = YDetailsEnd
			End If
			IsPageFooter = True
			IsReportFooter = True
			'------------------------------------------------------------------------------
			'- the conditions given are because as the form is divided in to 3 sections
			'- as every section has to be printed separetely so some condition should be
			'- there to handel all the sections for data related things ,there fore
			'- successive condition is given with the name of SECTION in which the function
			'- is called  during the handeling of REPORT_HEAD , REPORT_FOOT , PAGE_HEAD
			'- AND PAGE_FOOT
			'------------------------------------------------------------------------------
			
			'----------------------------------------------------------------
			'- THIS PART HANDELS ALL THE REPORT FOOTER FOR THIS REPORT
			'-
			'----------------------------------------------------------------
			If IsReportFooter Then
				e.Graphics.DrawString("=====================================================", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				'==== Increment Line No
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				e.Graphics.DrawString("Total Amount|   Concession| Deposited Amt.| Amt. To Be Deposited.|     Grand Total.", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				'==== Increment Line No
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				
				
				MyFont = Nothing
				' The leading backtick shows as the rupee sign only in the Rupee Foradian
				' font. If that font is not installed, another face is substituted and a plain
				' backtick prints.
				MyFont = New System.Drawing.Font("Rupee Foradian", 15, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
				e.Graphics.DrawString("` " & Trim(txtTotalAmt.Text), MyFont, System.Drawing.Brushes.Black, New System.Drawing.RectangleF(LeftMarg, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)
				e.Graphics.DrawString("` " & Trim(txtConsession.Text), MyFont, System.Drawing.Brushes.Black, New System.Drawing.RectangleF(LeftMarg + 110, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)
				e.Graphics.DrawString("` " & Trim(txtDepositedAmt.Text), MyFont, System.Drawing.Brushes.Black, New System.Drawing.RectangleF(LeftMarg + 235, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)
				e.Graphics.DrawString("` " & Trim(txtBallanceAmt.Text), MyFont, System.Drawing.Brushes.Black, New System.Drawing.RectangleF(LeftMarg + 420, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)
				
				MyFont = Nothing
				MyFont = New System.Drawing.Font("Rupee Foradian", 15, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
				' The grand total is the last column, drawn in bold with a 140-wide box
				' instead of 105.
				e.Graphics.DrawString("` " & Trim(txtDepositingAmt.Text), MyFont, System.Drawing.Brushes.Black, New System.Drawing.RectangleF(LeftMarg + 520, YCo_ordinate, 140, MyFont.GetHeight(e.Graphics)), RightAline)
				'==== Increment Line No
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				
				MyFont = Nothing
				MyFont = New System.Drawing.Font("Verdana", 15, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
				e.Graphics.DrawString("Net Amount (In Words) : " & txtInWord.Text, MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				'==== Increment Line No
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				
				e.Graphics.DrawString("User's Name : " & txtUser.Text, MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				LineNo = LineNo + 1
				'==== Increment Line No
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				e.Graphics.DrawString(Trim(G__COMPANYNAME), MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				'==== Increment Line No
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				
				e.Graphics.DrawString(Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				' The signatory line shares the address line, 500 to the right of the margin.
				e.Graphics.DrawString("Authorised Signatory", MyFont, System.Drawing.Brushes.Black, LeftMarg + 500, YCo_ordinate)
				'==== Increment Line No
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				
			End If
			'This Section has been finished here, go on with the next one
			Section = 2
			
			
			'Make Report Header True for next Section to show,
			'Beacuse It become False after printing Heading 1st time
			
			IsReportHeader = True
			
			'Make Page Header True for next Section to show,
			'Beacuse It become False after printing Heading 1st time
			'==== 01/April/99  Set All Flags For next Section
			IsPageHeader = True
			IsReportFooter = True
			
		End If
		' Section was set to 2 at the end of the upper copy, so this block runs in the same
		' PrintPage call and the lower copy lands on the same page. HasMorePages is never set,
		' so the job is one page.
		If Section = 2 Then
			If IsReportHeader Then
				MyFont = Nothing
				MyFont = New System.Drawing.Font("Verdana", 15, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
				HeightOfNextLine = MyFont.GetHeight(e.Graphics)
				
				LeftMarg = e.MarginBounds.Left
				' The lower copy starts half the paper height below the top margin. With a
				' paper height of 1100 and a top margin of 100, it starts at 650. The upper
				' copy must end above that or the two overlap.
				YCo_ordinate = e.MarginBounds.Top + e.PageSettings.PaperSize.Height / 2
				
				LinePerPage = 20
				LineNo = 0
				Page = 1
				intRow = 1
				MyFont = Nothing
				MyFont = New System.Drawing.Font("Verdana", 20, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
				e.Graphics.DrawString("FEE RECEIPT ", MyFont, System.Drawing.Brushes.Black, LeftMarg + 250, YCo_ordinate)
				'==== Increment Line No
				LineNo = LineNo + 1
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				'=====================================================
				
				MyFont = Nothing
				MyFont = New System.Drawing.Font("Verdana", 15, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
				e.Graphics.DrawString("=====================================================", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				'==== Increment Line No
				LineNo = LineNo + 1
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				
				' The marker follows the same rule as the upper copy: cmdPrint visible and
				' the PRNDuplVchr setting not "Yes".
				e.Graphics.DrawString("Book No. : " & Trim(txtBookNo.Text) & "  Sr.No. : " & txtVSrNo.Text & IIf(cmdPrint.Visible And Not Trim(GetEnvironment("PRNDuplVchr", "**")) = "Yes", "    [Duplicate]", " "), MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				'=================================================================
				' Height of DateLine should be 1, as it is Printed after Another Control "Book No"
				'=================================================
				e.Graphics.DrawString("Date : " & dtVoucherDate.Text, MyFont, System.Drawing.Brushes.Black, LeftMarg + 510, YCo_ordinate)
				'==== Increment Line No
				LineNo = LineNo + 1
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				
				
				e.Graphics.DrawString("Registration Number : " & txtRegistrationNumber.Text & " [" & Trim(lblRegularPrivate.Text) & "]", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				
				e.Graphics.DrawString("Instalment : " & cmbInstallment.Text & " To " & cmbToInstallment.Text, MyFont, System.Drawing.Brushes.Black, New System.Drawing.RectangleF(LeftMarg + 240, YCo_ordinate, 430, MyFont.GetHeight(e.Graphics)), RightAline)
				'==== Increment Line No
				LineNo = LineNo + 1
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				
				e.Graphics.DrawString("=====================================================", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				
				LineNo = LineNo + 1
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				
				e.Graphics.DrawString("Student's Name : " & txtStudentName.Text, MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				'==== Increment Line No
				LineNo = LineNo + 1
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				
				e.Graphics.DrawString("Father's Name : " & txtFatherName.Text, MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				'==== Increment Line No
				LineNo = LineNo + 1
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				
				e.Graphics.DrawString("Course : " & txtCourse.Text, MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				e.Graphics.DrawString("Part : " & txtPart.Text, MyFont, System.Drawing.Brushes.Black, LeftMarg + 360, YCo_ordinate)
				e.Graphics.DrawString("Section : " & txtSection.Text, MyFont, System.Drawing.Brushes.Black, LeftMarg + 575, YCo_ordinate)
				'==== Increment Line No
				LineNo = LineNo + 1
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				
				e.Graphics.DrawString("=====================================================", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				'==== Increment Line No
				LineNo = LineNo + 1
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				
				' Stop Printing Report Header for this section
				IsReportHeader = False
			End If
			
			If IsPageHeader Then
				Page = Page + 1
				LineNo = 0
				e.Graphics.DrawString("Particulars                                                                                           Amount(Rs.)", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				'==== Increment Line No
				LineNo = LineNo + 1
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				e.Graphics.DrawString("=====================================================", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				'==== Increment Line No
				LineNo = LineNo + 1
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				IsPageHeader = False
				
			End If
			
			'IF CONDITION FOR HALF PAGE LIST
			YDetailsStart = YCo_ordinate
			If intRow < Grid.Rows Then
				MyFont = Nothing
				MyFont = New System.Drawing.Font("Verdana", 15, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Pixel)
				e.Graphics.DrawString("**" & Trim(Grid.get_TextMatrix(intRow, 7)) & "**", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				
				MyFont = Nothing
				MyFont = New System.Drawing.Font("Verdana", 15, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
			End If
			XAdd1 = 0
			XAdd2 = 200
			PrnSrNo = 1
			YDetailsEnd = 0
			While intRow < Grid.Rows
				
				'- If It Is Last Item I Mean Upper Half Of The Bill Finished,
				'- then Initialise Last Item To Get It LowerHalf
				If intRow > Grid.Rows / 2 And YDetailsEnd = 0 Then
					'- We have Traveled Half Of The Bill, Now Migrate to LoweHalf,
					'- Store YCo_ordinate end to Use It Later
					YDetailsEnd = YCo_ordinate
					YCo_ordinate = YDetailsStart
					XAdd1 = 350
					XAdd2 = 565
				End If
				
				e.Graphics.DrawString(Trim(CStr(PrnSrNo)) & ". " & Trim(Grid.get_TextMatrix(intRow, 10)), MyFont, System.Drawing.Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
				e.Graphics.DrawString(Trim(Grid.get_TextMatrix(intRow, 11)), MyFont, System.Drawing.Brushes.Black, New System.Drawing.RectangleF(LeftMarg + XAdd2, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
				
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				If Trim(Grid.get_TextMatrix(intRow, 8)) <> "**" Then
					MyFont = Nothing
					MyFont = New System.Drawing.Font("Verdana", 15, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Pixel)
					e.Graphics.DrawString("---Sub Total----------------", MyFont, System.Drawing.Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
					e.Graphics.DrawString(Trim(MFNum(CDbl(Grid.get_TextMatrix(intRow, 8)))), MyFont, System.Drawing.Brushes.Black, New System.Drawing.RectangleF(LeftMarg + XAdd2, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
					
					YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
					
					If intRow + 1 < Grid.Rows Then
						e.Graphics.DrawString("**" & Trim(Grid.get_TextMatrix(intRow + 1, 7)) & "**", MyFont, System.Drawing.Brushes.Black, LeftMarg + XAdd1, YCo_ordinate)
						YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
					End If
					
					MyFont = Nothing
					MyFont = New System.Drawing.Font("Verdana", 15, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
				End If
				intRow = intRow + 1
				PrnSrNo = PrnSrNo + 1
			End While
			
			If YDetailsEnd > YCo_ordinate Then
				YCo_ordinate = YDetailsEnd
			End If
			IsPageFooter = True
			IsReportFooter = True
			'------------------------------------------------------------------------------
			'- the conditions given are because as the form is divided in to 3 sections
			'- as every section has to be printed separetely so some condition should be
			'- there to handel all the sections for data related things ,there fore
			'- successive condition is given with the name of SECTION in which the function
			'- is called  during the handeling of REPORT_HEAD , REPORT_FOOT , PAGE_HEAD
			'- AND PAGE_FOOT
			'------------------------------------------------------------------------------
			
			'----------------------------------------------------------------
			'- THIS PART HANDELS ALL THE REPORT FOOTER FOR THIS REPORT
			'-
			'----------------------------------------------------------------
			If IsReportFooter Then
				e.Graphics.DrawString("=====================================================", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				'==== Increment Line No
				LineNo = LineNo + 1
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				e.Graphics.DrawString("Total Amount|   Concession| Deposited Amt.| Amt. To Be Deposited.|     Grand Total.", MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				'==== Increment Line No
				LineNo = LineNo + 1
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				
				MyFont = Nothing
				MyFont = New System.Drawing.Font("Rupee Foradian", 15, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
				e.Graphics.DrawString("` " & Trim(txtTotalAmt.Text), MyFont, System.Drawing.Brushes.Black, New System.Drawing.RectangleF(LeftMarg, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)
				e.Graphics.DrawString("` " & Trim(txtConsession.Text), MyFont, System.Drawing.Brushes.Black, New System.Drawing.RectangleF(LeftMarg + 110, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)
				e.Graphics.DrawString("` " & Trim(txtDepositedAmt.Text), MyFont, System.Drawing.Brushes.Black, New System.Drawing.RectangleF(LeftMarg + 235, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)
				e.Graphics.DrawString("` " & Trim(txtBallanceAmt.Text), MyFont, System.Drawing.Brushes.Black, New System.Drawing.RectangleF(LeftMarg + 420, YCo_ordinate, 105, MyFont.GetHeight(e.Graphics)), RightAline)
				
				MyFont = Nothing
				MyFont = New System.Drawing.Font("Rupee Foradian", 15, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
				e.Graphics.DrawString("` " & Trim(txtDepositingAmt.Text), MyFont, System.Drawing.Brushes.Black, New System.Drawing.RectangleF(LeftMarg + 520, YCo_ordinate, 140, MyFont.GetHeight(e.Graphics)), RightAline)
				'==== Increment Line No
				LineNo = LineNo + 1
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				
				MyFont = Nothing
				MyFont = New System.Drawing.Font("Verdana", 15, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
				e.Graphics.DrawString("Net Amount (In Words) : " & txtInWord.Text, MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				'==== Increment Line No
				LineNo = LineNo + 1
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				e.Graphics.DrawString("User's Name : " & txtUser.Text, MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				'==== Increment Line No
				LineNo = LineNo + 1
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				e.Graphics.DrawString(Trim(G__COMPANYNAME), MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				'==== Increment Line No
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
				e.Graphics.DrawString(Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyFont, System.Drawing.Brushes.Black, LeftMarg, YCo_ordinate)
				e.Graphics.DrawString("Authorised Signatory", MyFont, System.Drawing.Brushes.Black, LeftMarg + 500, YCo_ordinate)
				'==== Increment Line No
				LineNo = LineNo + 1
				YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
			End If
			'This Section has been finished here, go on with the next one
			Section = 3
		End If
		' Reset so the next print starts from the upper copy with every header and footer flag
		' on. Leaving Section at 3 would make the next print draw nothing.
		Section = 1
		IsReportHeader = True
		IsPageHeader = True
		
		IsReportFooter = True
	End Sub
	
End Class
