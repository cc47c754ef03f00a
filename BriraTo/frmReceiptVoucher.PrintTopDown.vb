' Prints a receipt voucher as two identical copies on one sheet, the first from the top margin and
' the second from half the paper height down, and handles grid editing of the voucher's
' particulars and amounts. PrintVoucher checks print permissions against cmdPrint's visibility,
' which txtOperation_TextChanged sets. It then resets Section to 1, sets RightAline and PD's page
' settings from environment values, and hands PD to PP. PD_prnMod2 shares form-level state
' (Section, MyFont, YCo_ordinate, intRow, RightAline) and advances YCo_ordinate by the current
' font's height after each printed line. Grid cells are edited through the floating TxtTemp:
' entering a cell loads it, typing writes back and filters GridFind, and leaving the cell copies
' the chosen GridFind row and formats the amount.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB

Partial Public Class frmReceiptVoucher
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws both copies in one call. The Section 1 block ends by setting Section to 2, so the
    ''' Section 2 block runs straight after it on the same page. Each block resets its own layout
    ''' state, including intRow = 1, so the second copy repeats every grid row. Only the first block
    ''' draws the background image.
    ''' </summary>
    Private Sub PD_prnMod2(ByRef sender As Object, ByRef e As System.Drawing.Printing.PrintPageEventArgs)

        If Section = 1 Then
            ' MyFont is replaced many times in this method, and each replacement disposes the
            ' previous font first so its handle is released before the new one is created.
            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            HeightOfNextLine = MyFont.GetHeight(e.Graphics)

            LeftMarg = e.MarginBounds.Left
            YCo_ordinate = e.MarginBounds.Top
            LinePerPage = 20 : LineNo = 0 : Page = 1 : intRow = 1
            Dim conImage As Object
            conImage = New OleDb.OleDbConnection
            conImage.ConnectionString = ConString
            conImage.Open()
            Dim CMD1 As OleDb.OleDbCommand
            Dim rs As OleDb.OleDbDataReader
            Try
                ' The background picture is looked up by a fixed PictureID and drawn at the
                ' graphics origin (0,0) rather than at the margin. Errors while reading or drawing
                ' it are shown in a message box, and the voucher text still prints without the
                ' image.
                CMD1 = New OleDb.OleDbCommand("Select Picture From P_UsedPicture Where PictureID='Bk_GeneralReceipt'", conImage)
                rs = CMD1.ExecuteReader
                If rs.Read Then
                    Using BkImage As Image = GetImageFromRawdata(rs("Picture"))
                        e.Graphics.DrawImage(BkImage, 0, 0)
                    End Using
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            CMD1 = Nothing : rs = Nothing
            conImage.Close()

            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Verdana", 20, FontStyle.Regular, GraphicsUnit.Pixel)
            ' Each line is followed by adding the current font's height to YCo_ordinate, so
            ' spacing follows the font in use: the 20-pixel title line is taller than the 15-pixel
            ' lines after it.
            e.Graphics.DrawString("RECEIPT VOUCHER", MyFont, Brushes.Black, LeftMarg + 250, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Verdana", 15, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Session : " & lblSession.Text, MyFont, Brushes.Black, LeftMarg + 270, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            ' Worked case: cmdPrint is visible (the operation is not NEW) and PRNDuplVchr is not
            ' "Yes", so receipt "R12" prints as "Receipt No. : R12    [Duplicate]". For a new
            ' voucher, or when the setting is "Yes", only a space is appended. The date shares
            ' this line at +510, before Y advances.
            e.Graphics.DrawString("Receipt No. : " & txtVSrNo.Text & IIf(cmdPrint.Visible And Not Trim(GetEnvironment("PRNDuplVchr", "**")) = "Yes", "    [Duplicate]", " "), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Date : " & dtVoucherDate.Text, MyFont, Brushes.Black, LeftMarg + 510, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)


            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            ' The enrollment type is added in brackets only when the registration number is
            ' neither blank nor "0". Otherwise the raw text prints alone, so "0" prints as
            ' "Registration Number : 0".
            If Not Trim(txtRegNumber.Text) = "" And Not Trim(txtRegNumber.Text) = "0" Then
                e.Graphics.DrawString("Registration Number : " & txtRegNumber.Text & " [" & Trim(cmbEnrollmentType.Text) & "]", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            Else
                e.Graphics.DrawString("Registration Number : " & txtRegNumber.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            End If
            ' Course description and part are joined with no separator, after trimming each.
            e.Graphics.DrawString("Course : " & Trim(txtCourseDescription.Text) & Trim(cmbPart.Text), MyFont, Brushes.Black, LeftMarg + 350, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Student's Name       : " & txtName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Father's Name         : " & txtFatherName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Particulars", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Amount(Rs.)", MyFont, Brushes.Black, LeftMarg + 570, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)


            ' Prints grid rows 1 to Grid.Rows - 1, and row 0 is skipped because intRow starts at
            ' 1. For example, Grid.Rows = 4 prints rows 1, 2 and 3, with column 5 as particulars
            ' on the left and column 6 as the amount.
            While intRow < Grid.Rows
                e.Graphics.DrawString("" & Grid.TextMatrix(intRow, 5), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                ' RightAline must already be set to Far (PrintVoucher does this) so that the amount
                ' is right-aligned inside the 100-wide box ending at the amount column.
                e.Graphics.DrawString(Trim(Grid.TextMatrix(intRow, 6)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 565, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline) : LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics) : intRow = intRow + 1
            End While

            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            ' The label is drawn without advancing Y, so the total below lands on the same line in
            ' the amount box.
            e.Graphics.DrawString("Total Amount: ", MyFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)

            If MyFont IsNot Nothing Then MyFont.Dispose()
            ' The total uses its own bold font face, and Verdana is restored immediately
            ' afterwards for the remaining lines.
            MyFont = New Font("Rupee Foradian", 15, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString("` " & Trim(txtGrandTot.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg + 565, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Amount In Words : " & txtInWord.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            If MyFont IsNot Nothing Then MyFont.Dispose()
            ' The footer lines switch to a 10-pixel font, so they advance Y by less than the body
            ' lines.
            MyFont = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("User Name : " & txtUser.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString(Trim(G__COMPANYNAME), MyFont, Brushes.Black, LeftMarg, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            ' The address line does not move Y, so "Authorised Signatory" at +500 is printed on
            ' the same line as the address.
            e.Graphics.DrawString(Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)

            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Verdana", 14, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Authorised Signatory", MyFont, Brushes.Black, LeftMarg + 500, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            ' Setting 2 here makes the following block draw the second copy during this same call.
            Section = 2
        End If

        If Section = 2 Then
            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            HeightOfNextLine = MyFont.GetHeight(e.Graphics)

            LeftMarg = e.MarginBounds.Left
            ' The second copy starts half the paper height below the top margin. With a top margin
            ' of 30 and a paper height of 1100, Y starts at 580. The paper height comes from
            ' PR_RVJ_PG_PL or PR_RVJ_PG_PL2, set in PrintVoucher.
            YCo_ordinate = e.MarginBounds.Top + e.PageSettings.PaperSize.Height / 2 ' First Line Starting
            LinePerPage = 20 : LineNo = 0 : Page = 1 : intRow = 1
            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Verdana", 20, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("RECEIPT VOUCHER", MyFont, Brushes.Black, LeftMarg + 250, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Verdana", 15, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Session : " & lblSession.Text, MyFont, Brushes.Black, LeftMarg + 270, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            ' Uses the same duplicate rule as the top copy, so both halves carry the same tag.
            e.Graphics.DrawString("Receipt No. : " & txtVSrNo.Text & IIf(cmdPrint.Visible And Not Trim(GetEnvironment("PRNDuplVchr", "**")) = "Yes", "    [Duplicate]", " "), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Date : " & dtVoucherDate.Text, MyFont, Brushes.Black, LeftMarg + 510, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            If Not Trim(txtRegNumber.Text) = "" And Not Trim(txtRegNumber.Text) = "0" Then
                e.Graphics.DrawString("Registration Number : " & txtRegNumber.Text & " [" & Trim(cmbEnrollmentType.Text) & "]", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            Else
                e.Graphics.DrawString("Registration Number : " & txtRegNumber.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            End If
            e.Graphics.DrawString("Course : " & Trim(txtCourseDescription.Text) & Trim(cmbPart.Text), MyFont, Brushes.Black, LeftMarg + 350, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Student's Name       : " & txtName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Father's Name         : " & txtFatherName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Particulars", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Amount(Rs.)", MyFont, Brushes.Black, LeftMarg + 570, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)


            ' Prints the same row range as the top copy, because intRow was reset to 1 when this
            ' block started.
            While intRow < Grid.Rows
                e.Graphics.DrawString("" & Grid.TextMatrix(intRow, 5), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString(Trim(Grid.TextMatrix(intRow, 6)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 565, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline) : LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics) : intRow = intRow + 1
            End While

            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Total Amount: ", MyFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)

            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Rupee Foradian", 15, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString("` " & Trim(txtGrandTot.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg + 565, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Amount In Words : " & txtInWord.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("User Name : " & txtUser.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString(Trim(G__COMPANYNAME), MyFont, Brushes.Black, LeftMarg, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString(Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)

            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Verdana", 14, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Authorised Signatory", MyFont, Brushes.Black, LeftMarg + 500, YCo_ordinate) : LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            Section = 3
        End If
        ' Section is left at 1, so the next print begins again with the top copy.
        Section = 1
    End Sub

    Private Sub txtOperation_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOperation.TextChanged
        ' The text is trimmed and upper-cased before the comparison, so "new" or " New " hides the
        ' button and any other value shows it. PrintVoucher and the receipt heading both read this
        ' visibility to tell a reprint from a new voucher.
        If Trim(UCase(txtOperation.Text)) = "NEW" Then
            cmdPrint.Visible = False
        Else
            cmdPrint.Visible = True
        End If
    End Sub
    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        PrintVoucher()
    End Sub
    Private Sub PrintVoucher()
        Dim FrmObj As Object = New frmPrintDialog
        ' While cmdPrint is hidden the user needs Perm.Print = "Y", and while it is visible the
        ' user needs Perm.PrintDuplicate = "Y". Failing either check shows a message and returns
        ' before the dialog opens.
        If Not Perm.Print = "Y" And Not cmdPrint.Visible Then
            MsgBox("You are not authorised to print voucher.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Not Perm.PrintDuplicate = "Y" And cmdPrint.Visible Then
            MsgBox("You are not authorised to print duplicate voucher.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim intResponse As Short
        ' prnMod picks the source key handed to the dialog. FrmObj is declared as Object, so
        ' strSource and strButtonPressed are resolved late, at run time.
        If prnMod = 1 Then
            FrmObj.strSource = "ReceiptVoucherJournal"
        Else
            FrmObj.strSource = "ReceiptVoucherJournal2"
        End If
        ' Reset before the dialog so the page handler always begins with the top copy.
        Section = 1
        FrmObj.ShowDialog()

        intResponse = FrmObj.strButtonPressed
        ' Any other value returned by the dialog leaves this method without printing.
        If intResponse = GC__DIRECTONPRINTER Or intResponse = GC__PREVIEW Then
            ' This is set before the document is assigned so that amount columns drawn through
            ' RightAline are right-aligned in both preview and print.
            RightAline.Alignment = StringAlignment.Far
            If prnMod = 1 Then
                ' Margins and paper height come from environment keys, using the "2"-suffixed keys
                ' for prnMod 2. They are converted implicitly under Option Strict Off, so the
                ' settings must hold numbers. The paper width is fixed at 850, in PaperSize's
                ' hundredths of an inch. A prnMod other than 1 or 2 leaves PD's defaults as they
                ' were.
                PD.DefaultPageSettings.Margins.Left = GetEnvironment("PR_RVJ_PG_LM", "**")
                PD.DefaultPageSettings.Margins.Top = GetEnvironment("PR_RVJ_PG_TM", "**")
                PD.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("HalfPage", 850, GetEnvironment("PR_RVJ_PG_PL", "**"))
            ElseIf prnMod = 2 Then
                PD.DefaultPageSettings.Margins.Left = GetEnvironment("PR_RVJ_PG_LM2", "**")
                PD.DefaultPageSettings.Margins.Top = GetEnvironment("PR_RVJ_PG_TM2", "**")
                PD.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("HalfPage", 850, GetEnvironment("PR_RVJ_PG_PL2", "**"))
            End If
            PP.Document = PD
            ' The same document is either previewed through PP's dialog or sent straight to print.
            If intResponse = GC__PREVIEW Then
                PP.ShowDialog()
            Else
                PP.Document.Print()
            End If
        End If
        FrmObj = Nothing
    End Sub

    Private Sub MoveUp()
        ' Stops at row 1, so the header row 0 is never selected.
        If Grid.Row > 1 Then
            Grid.Row = Grid.Row - 1
        End If
    End Sub
    Private Sub MoveDown()
        ' A row is appended only when the cursor is on the last row and that row passes
        ' CheckValidRow, so blank or zero-amount rows do not pile up. Example: with Rows = 3, Row
        ' = 2 and row 2 holding a particular and a positive amount, Rows becomes 4 and Row moves
        ' to 3. If row 2's amount is 0, nothing changes.
        If Grid.Row = Grid.Rows - 1 And CheckValidRow(Grid.Row) Then
            Grid.Rows = Grid.Rows + 1
        End If
        If Grid.Row < Grid.Rows - 1 Then
            Grid.Row = Grid.Row + 1
        End If
    End Sub
    Private Sub MoveLeft()
        ' Left and right movement is clamped to columns 5 and 6, the only columns TxtTemp edits.
        If Grid.Col > 5 Then
            Grid.Col = Grid.Col - 1
        End If
    End Sub
    Private Sub MoveRight()
        If Grid.Col < 6 Then
            Grid.Col = Grid.Col + 1
        End If
    End Sub
    Private Function CheckValidRow(ByVal Rw As Integer) As Boolean
        ' A row is valid only when its particulars are non-blank and its amount, after
        ' DeformatNum, is greater than zero, so negative or zero amounts fail.
        If Not Trim(Grid.TextMatrix(Rw, 5)) = "" And DeformatNum(Trim(Grid.TextMatrix(Rw, 6))) > 0 Then
            CheckValidRow = True
        Else
            CheckValidRow = False
        End If
    End Function

    Private Sub SetText()
        ' Only for columns 5 and up. The grid's cell position and size are divided by 15 before
        ' being offset by the grid's own position, so TxtTemp sits over the current cell.
        If Grid.Col >= 5 Then
            TxtTemp.Top = (Grid.Top + Grid.CellTop / 15)
            TxtTemp.Left = (Grid.Left + Grid.CellLeft / 15)
            TxtTemp.Width = Grid.CellWidth / 15
            TxtTemp.Height = Grid.CellHeight / 15
            TxtTemp.BringToFront()
        End If
    End Sub
    Private Sub Grid_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid.EnterCell
        ' Columns left of 5 can be viewed but not typed into.
        If Grid.Col < 5 Then
            TxtTemp.ReadOnly = True
        Else
            TxtTemp.ReadOnly = False
        End If

        Call SetText()

        ' Particulars are left-aligned and amounts right-aligned, matching the printed layout.
        If Grid.Col <= 5 Then
            TxtTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Else
            TxtTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        End If
        ' WantChange is raised while the cell's text is loaded, so TxtTemp_TextChanged neither
        ' writes the same text back nor opens the lookup.
        WantChange = True
        TxtTemp.Text = Grid.TextMatrix(Grid.Row, Grid.Col)
        WantChange = False
        TxtTemp.Focus()
    End Sub
    Private Sub Grid_LeaveCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid.LeaveCell
        If Grid.Col = 6 Then
            ' On leaving the amount column, the value is passed through DeformatNum and then
            ' FormatNum with 2 decimals.
            Grid.TextMatrix(Grid.Row, Grid.Col) = FormatNum(DeformatNum(Trim(Grid.TextMatrix(Grid.Row, 6))), 2)
        End If
        If Grid.Col = 5 Then
            ' If the lookup is visible with a row selected, that row's column 5 becomes the
            ' particulars, its column 1 the amount and its column 0 is copied to grid column 0. If
            ' the lookup is visible with no row selected, particulars and amount are cleared, so
            ' column 5 only keeps text picked from the list.
            If GridFind.Row > 0 And GridFind.Visible = True Then
                Grid.TextMatrix(Grid.Row, 5) = GridFind.TextMatrix(GridFind.Row, 5)
                Grid.TextMatrix(Grid.Row, 6) = FormatNum(CDbl(GridFind.TextMatrix(GridFind.Row, 1)), 2)
                Grid.TextMatrix(Grid.Row, 0) = GridFind.TextMatrix(GridFind.Row, 0)
            ElseIf GridFind.Row < 1 And GridFind.Visible Then
                Grid.TextMatrix(Grid.Row, Grid.Col) = ""
                Grid.TextMatrix(Grid.Row, 6) = ""
            End If
        End If
        ' The lookup is hidden after every cell leave, whichever column was left.
        If GridFind.Visible Then GridFind.Visible = False
    End Sub

    Private Sub TxtTemp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTemp.LostFocus
        ' The lookup is hidden only when the mouse is outside both GridFind and Grid. A click into
        ' the list therefore keeps it visible, so Grid_LeaveCell can still read its selection.
        If Not GridFind.RectangleToScreen(GridFind.ClientRectangle).Contains(MousePosition) And Not Grid.RectangleToScreen(Grid.ClientRectangle).Contains(MousePosition) Then
            GridFind.Visible = False
        End If
    End Sub
    Private Sub TxtTemp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTemp.TextChanged
        ' Only user typing is written to the grid. In column 5 it also shows GridFind and
        ' refilters it on column 5 with the typed text.
        If Not WantChange Then
            Grid.TextMatrix(Grid.Row, Grid.Col) = (TxtTemp.Text)
            If Grid.Col = 5 Then
                If GridFind.Visible = False Then GridFind.Visible = True
                Call MSHGridFind(GridFind, TxtTemp.Text, 5)
            End If
        End If
        ' The total is recalculated on every text change, including loads made while WantChange is
        ' True.
        Call SetTotalAmount()
    End Sub
End Class
