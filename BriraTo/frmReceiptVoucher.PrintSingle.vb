' Prints a single receipt voucher, drawing the form's current field values and grid rows onto one
' print page. PD_prnMod1 takes the page's PrintPageEventArgs and first resets the shared layout
' fields: the vertical cursor, line counter, page number and grid row index. It then writes the
' voucher from top to bottom: title, receipt header, student details, one line per grid row, the
' total, the amount in words, the footer and the signature. After each line, YCo_ordinate moves
' down by the height of the current font, so spacing follows the font size. HasMorePages is never
' set, so the job ends after this page.
#Region "Imports"
Imports VB = Microsoft.VisualBasic
#End Region

Partial Public Class frmReceiptVoucher
	Inherits System.Windows.Forms.Form

#Region "Form Controls, Variables, and Constant Declaration "

#Region " Declaration for Printing "
#End Region

#End Region

#Region "Printing subs and Functions"

	''' <summary>
	''' Relies on class-level fields MyFont, LeftMarg, YCo_ordinate, LineNo, Page, intRow and
	''' RightAline, resetting the first six so every print starts at the top margin from grid row 1.
	''' </summary>
	Private Sub PD_prnMod1(ByRef sender As Object, ByRef e As System.Drawing.Printing.PrintPageEventArgs)

		MyFont = Nothing
		MyFont = New System.Drawing.Font("Verdana", 15, System.Drawing.FontStyle.Regular, GraphicsUnit.Pixel)
		HeightOfNextLine = MyFont.GetHeight(e.Graphics)
		LeftMarg = e.MarginBounds.Left
		YCo_ordinate = e.MarginBounds.Top
		LinePerPage = 20
		LineNo = 0
		Page = 1
		' Starting at 1 means the loop below never reads grid row 0.
		intRow = 1

		' Each font change disposes the previous font before creating the next, so only one Font
		' is live at a time.
		MyFont.Dispose() : MyFont = Nothing
		MyFont = New System.Drawing.Font("Verdana", 20, System.Drawing.FontStyle.Regular, GraphicsUnit.Pixel)
		' Horizontal positions are fixed offsets from the left margin, so the columns do not adapt
		' to paper width.
		e.Graphics.DrawString("RECEIPT VOUCHER", MyFont, Brushes.Black, LeftMarg + 250, YCo_ordinate)

		' The advance uses the 20-pixel title font's height, so the gap under the title is taller
		' than the later 15-pixel lines.
		LineNo += 1 : YCo_ordinate += MyFont.GetHeight(e.Graphics)
		MyFont.Dispose() : MyFont = Nothing
		MyFont = New System.Drawing.Font("Verdana", 15, System.Drawing.FontStyle.Regular, GraphicsUnit.Pixel)
		e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
		LineNo += 1 : YCo_ordinate += MyFont.GetHeight(e.Graphics)

		MyFont.Dispose() : MyFont = Nothing
		MyFont = New System.Drawing.Font("Verdana", 15, System.Drawing.FontStyle.Bold, GraphicsUnit.Pixel)
		e.Graphics.DrawString("Session : " & lblSession.Text, MyFont, Brushes.Black, LeftMarg + 270, YCo_ordinate)
		LineNo += 1 : YCo_ordinate += MyFont.GetHeight(e.Graphics)

		MyFont.Dispose() : MyFont = Nothing
		MyFont = New System.Drawing.Font("Verdana", 15, System.Drawing.FontStyle.Regular, GraphicsUnit.Pixel)

		' The "[Duplicate]" tag is added only when cmdPrint is visible and the trimmed PRNDuplVchr
		' setting is not exactly "Yes". Otherwise a single space is appended. Because VB "And"
		' does not short-circuit, GetEnvironment is called even when cmdPrint is hidden.
		e.Graphics.DrawString("Receipt No. : " & Me.txtVSrNo.Text & IIf(cmdPrint.Visible And Not VB.Trim(GetEnvironment("PRNDuplVchr", "**")) = "Yes", "    [Duplicate]", " "), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
		e.Graphics.DrawString("Date : " & dtVoucherDate.Text, MyFont, Brushes.Black, LeftMarg + 510, YCo_ordinate)
		LineNo += 1 : YCo_ordinate += MyFont.GetHeight(e.Graphics)
		e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
		LineNo += 1 : YCo_ordinate += MyFont.GetHeight(e.Graphics)

		' The enrollment type appears in brackets only for a real number. For example, "0" or a
		' blank prints as "Registration Number : 0" or "Registration Number : " with nothing after
		' it.
		If VB.Trim(txtRegNumber.Text) <> "" And VB.Trim(txtRegNumber.Text) <> "0" Then
			e.Graphics.DrawString("Registration Number : " & txtRegNumber.Text & " [" & Trim(cmbEnrollmentType.Text) & "]", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
		Else
			e.Graphics.DrawString("Registration Number : " & txtRegNumber.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
		End If

		' The trimmed description and part are joined with no separator.
		e.Graphics.DrawString("Course : " & VB.Trim(txtCourseDescription.Text) & VB.Trim(cmbPart.Text), MyFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)
		LineNo += 1 : YCo_ordinate += MyFont.GetHeight(e.Graphics)
		e.Graphics.DrawString("Student's Name       : " & txtName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
		LineNo += 1 : YCo_ordinate += MyFont.GetHeight(e.Graphics)
		e.Graphics.DrawString("Father's Name         : " & txtFatherName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
		LineNo += 1 : YCo_ordinate += MyFont.GetHeight(e.Graphics)

		e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
		LineNo += 1 : YCo_ordinate += MyFont.GetHeight(e.Graphics)
		e.Graphics.DrawString("Particulars", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
		e.Graphics.DrawString("Amount(Rs.)", MyFont, Brushes.Black, LeftMarg + 570, YCo_ordinate)
		LineNo += 1 : YCo_ordinate += MyFont.GetHeight(e.Graphics)
		e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
		LineNo += 1 : YCo_ordinate += MyFont.GetHeight(e.Graphics)

		' Draws one line for each grid row from 1 to Grid.Rows - 1. Column 5 supplies the
		' particulars, and column 6 supplies the amount, right-aligned in a 100-wide box at offset
		' 565.
		While intRow < Grid.Rows
			e.Graphics.DrawString("" & Grid.TextMatrix(CInt(intRow), 5), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
			e.Graphics.DrawString(VB.Trim(Grid.TextMatrix(CInt(intRow), 6)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 565, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
			LineNo += 1 : YCo_ordinate += MyFont.GetHeight(e.Graphics)
			intRow = intRow + 1
		End While
		e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
		LineNo += 1 : YCo_ordinate += MyFont.GetHeight(e.Graphics)
		e.Graphics.DrawString("Total Amount: ", MyFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)

		MyFont.Dispose() : MyFont = Nothing
		' The leading backtick and the total are drawn in this font rather than Verdana.
		MyFont = New System.Drawing.Font("Rupee Foradian", 15, System.Drawing.FontStyle.Bold, GraphicsUnit.Pixel)
		' Uses the same box as the row amounts, so the total lines up under them.
		e.Graphics.DrawString("` " & VB.Trim(txtGrandTot.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg + 565, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
		LineNo += 1 : YCo_ordinate += MyFont.GetHeight(e.Graphics)

		MyFont.Dispose() : MyFont = Nothing
		MyFont = New System.Drawing.Font("Verdana", 15, System.Drawing.FontStyle.Regular, GraphicsUnit.Pixel)
		e.Graphics.DrawString("Amount In Words : " & txtInWord.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
		LineNo += 1 : YCo_ordinate += MyFont.GetHeight(e.Graphics)

		e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
		LineNo += 1 : YCo_ordinate += MyFont.GetHeight(e.Graphics)

		MyFont.Dispose() : MyFont = Nothing
		' The footer lines use a smaller 10-pixel font, so they advance the cursor by less.
		MyFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular, GraphicsUnit.Pixel)
		e.Graphics.DrawString("User Name : " & txtUser.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
		LineNo += 1 : YCo_ordinate += MyFont.GetHeight(e.Graphics)
		e.Graphics.DrawString(VB.Trim(G__COMPANYNAME), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
		LineNo += 1 : YCo_ordinate += MyFont.GetHeight(e.Graphics)
		' There is no advance after the address, so "Authorised Signatory" shares its line at
		' offset 500.
		e.Graphics.DrawString(VB.Trim(G__COMPANYADDRESSLINE1) & ", " & VB.Trim(G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)

		MyFont.Dispose() : MyFont = Nothing
		MyFont = New System.Drawing.Font("Verdana", 14, System.Drawing.FontStyle.Bold, GraphicsUnit.Pixel)
		e.Graphics.DrawString("Authorised Signatory", MyFont, Brushes.Black, LeftMarg + 500, YCo_ordinate)
		LineNo += 1 : YCo_ordinate += MyFont.GetHeight(e.Graphics)

		' The dot is placed at the right margin, 20 units above the page bottom, independent of
		' the cursor.
		e.Graphics.DrawString(".", MyFont, Brushes.Black, e.MarginBounds.Right, e.PageBounds.Bottom - 20)
		MyFont.Dispose() : MyFont = Nothing

	End Sub

#End Region

End Class
