' Drives the arrear bill screen: choosing bill dates or a saved bill sets the employee picker's
' query, and Show Bill checks the month range and then lays out and fills the grid. A floating
' text box edits grid cells, and every keystroke recomputes the month, cash and column totals.
' Printing and Excel export walk the same grid, using hidden rows for metadata: row 2 holds column
' widths, row 3 a suffix for the title, HDRROW the head type and row 6 "M" for month columns.
' WantChange stops recalculation while code sets text itself, and StartPrint must run before each
' print job because iRR and Page carry across PrintPage calls.
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Partial Public Class frmArrearBill
    Inherits System.Windows.Forms.Form

    ''' <summary>The hidden grid row holding each column's head type ("S__", "SB_", ...).</summary>
    Private Const HDRROW As Integer = 4

    ''' <summary>
    ''' An old bill lists the employees it was made for; a new one those paid in the months of the
    ''' bill.
    ''' </summary>
    Private Sub RefreshEmpList()
        ' Months are counted as Year*12+Month so a range across a year end compares as one
        ' integer; for example, November of year Y gives Y*12+11 and February of Y+1 gives
        ' Y*12+14.
        If rbOldBill.Checked Then
            frmObjEmpList.SqlStatement = "Select Distinct Emp_ID From PS_ArrearBillDetails Where ArrearBillID=?"
            frmObjEmpList.RefreshData(Trim(cmbReferenceID.Text))
        Else
            ' The two ? placeholders are bound in order to the From and To month counts passed to
            ' RefreshData.
            frmObjEmpList.SqlStatement = "Select Distinct EmpID From PS_PayBillEmpDetails Where P_Year*12+P_Mon Between ? And ?"
            frmObjEmpList.RefreshData(dtBillFrom.Value.Year * 12 + dtBillFrom.Value.Month, dtBillTo.Value.Year * 12 + dtBillTo.Value.Month)
        End If
    End Sub

    Private Sub cmdShowBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowBill.Click
        ' SetGrid walks the months from Bill From until it meets Bill To (an old bill brings its own).
        If rbNewBill.Checked And dtBillFrom.Value.Year * 12 + dtBillFrom.Value.Month > dtBillTo.Value.Year * 12 + dtBillTo.Value.Month Then
            MsgBox("Invalid Months Range of Arrear Bill.", MsgBoxStyle.Critical)
            dtBillFrom.Focus()
            Exit Sub
        End If
        ' The grid layout is built before the data is filled into it.
        SetGrid()
        FillGridByData()
    End Sub

    Private Sub cmdSelectEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectEmp.Click
        frmObjEmpList.ShowDialog()
    End Sub

    Private Sub dtBillFrom_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtBillFrom.LostFocus
        ' Leaving either date reruns the employee query so the picker matches the current range.
        RefreshEmpList()
    End Sub

    Private Sub dtBillTo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtBillTo.LostFocus
        RefreshEmpList()
    End Sub

    ''' <summary>Choosing a saved bill, or ticking Old Bill for the one the list shows, opens it for
    ''' change; its employees come from the bill.</summary>
    Private Sub cmbReferenceID_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbReferenceID.SelectedValueChanged, rbOldBill.Click
        ' The guards skip events raised while the form loads or while code sets values; checking
        ' rbOldBill here keeps the radio button in step when the combo triggers the handler.
        If WantChange And IsFormLoded Then
            rbOldBill.Checked = True
            byteOperation = GC__MODIFY
            txtOperation.Text = "MODIFY"
            RefreshEmpList()
        End If
    End Sub

    Private Sub cmbArrearFormatID_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbArrearFormatID.SelectedValueChanged
        If WantChange And IsFormLoded Then
            ' The bill title defaults to the one stored for the chosen arrear format.
            txtBillTitle.Text = Trim(GetSetupValue("Select ArrearBillTitle From PS_ArrearSettingHead Where ArrearFormatID=?", Trim(cmbArrearFormatID.Text)))
        End If
    End Sub

    Private Function GetSetupValue(ByVal Sql As String, ByVal Key As String) As Object
        ' A fresh OLE DB connection is opened per call and Key is bound to the single ?
        ' placeholder; ExecuteScalar returns the first column of the first row, or Nothing when
        ' there are no rows.
        Dim Con As New OleDb.OleDbConnection(ConString)
        Con.Open()
        Dim Cmd As New OleDb.OleDbCommand(Sql, Con)
        Cmd.Parameters.Add(New OleDb.OleDbParameter("?", Key))
        GetSetupValue = Cmd.ExecuteScalar
        Con.Close()
    End Function

    ''' <summary>Education cess goes with income tax, the rest-to-GPF choice with GPF/EPF.</summary>
    Private Sub cmbDistField_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDistField.SelectedValueChanged
        ' Visibility follows an exact match on the trimmed text.
        eduCessPan.Visible = Trim(cmbDistField.Text) = "Income Tax"
        chkRestAmtToGPF.Visible = Trim(cmbDistField.Text) = "GPF/EPF"
    End Sub

#Region "Cell editor"
    Private Function IsEditCell() As Boolean
        ' Only data rows are editable, not the last row (printed bold as the total row), not fixed
        ' columns and not heads of type "S__".
        Return Grid.Row >= Grid.FixedRows And Grid.Row < Grid.Rows - 1 And Grid.Col >= Grid.FixedCols And Trim(Grid.get_TextMatrix(HDRROW, Grid.Col)) <> "S__"
    End Function

    Private Sub Grid_EnterCell(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.EnterCell
        ' The box floats over the cell instead of editing the grid directly, and it is hidden on
        ' cells that cannot be edited.
        TxtTemp.Visible = IsEditCell()
        If TxtTemp.Visible Then
            ' Twips to pixels, as in the deduction setting.
            TxtTemp.Top = Grid.Top + Grid.CellTop / 15
            TxtTemp.Left = Grid.Left + Grid.CellLeft / 15
            TxtTemp.Width = Grid.CellWidth / 15
            TxtTemp.BringToFront()
            ' With WantChange off, TextChanged does not write the text back or recompute totals
            ' while the box is loaded.
            WantChange = False
            TxtTemp.Text = Grid.get_TextMatrix(Grid.Row, Grid.Col)
            WantChange = True
            TxtTemp.Focus()
        End If
    End Sub

    Private Sub Grid_LeaveCell(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.LeaveCell
        ' On leaving a cell, numeric heads are stripped of formatting and rewritten to two
        ' decimals; "SB_" heads keep their text as typed.
        If IsEditCell() And Trim(Grid.get_TextMatrix(HDRROW, Grid.Col)) <> "SB_" Then
            Grid.set_TextMatrix(Grid.Row, Grid.Col, FormatNum(DeformatNum(Trim(Grid.get_TextMatrix(Grid.Row, Grid.Col))), 2))
        End If
    End Sub

    Private Sub Grid_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Scroll
        ' The box is placed from cell coordinates only on EnterCell, so after a scroll it would
        ' sit over the wrong cell; it stays hidden until the next cell is entered.
        TxtTemp.Visible = False
    End Sub

    Private Sub TxtTemp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTemp.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Enter moves one column right, staying put on the last column, and is then swallowed.
        If KeyAscii = Keys.Enter Then
            If Grid.Col < Grid.Cols - 1 Then Grid.Col = Grid.Col + 1
            KeyAscii = 0
        ElseIf KeyAscii <> Keys.Escape And Trim(Grid.get_TextMatrix(HDRROW, Grid.Col)) <> "SB_" And byteOperation <> GC__DISPLAY Then
            Call GetDigit(TxtTemp.Text, KeyAscii, Mode.SignedFloat)
        End If
        ' A KeyAscii of 0 marks the key as handled, so it never reaches the box.
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>A month cell moves its head's total; a GPF, EPF or tax total moves the cash.</summary>
    Private Sub TxtTemp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTemp.TextChanged
        ' The typed text is copied into the cell, and a month column ("M" in row 6) updates its
        ' head total. The GPF, EPF and total tax columns feed the cash amount, and column totals
        ' run last so they include those updated cells.
        If WantChange And IsEditCell() Then
            Grid.set_TextMatrix(Grid.Row, Grid.Col, TxtTemp.Text)
            If Trim(Grid.get_TextMatrix(6, Grid.Col)) = "M" Then CalculateMonthTotal(Grid.Row, Grid.Col)
            If Grid.Col = iColGPF Or Grid.Col = iColEPF Or Grid.Col = iColTotTax Then CalcCashAmt(Grid.Row)
            CalculateColumnTotal()
        End If
    End Sub
#End Region

#Region "Printing and Excel"
    Private Function PrintSource() As String
        ' An old bill keeps its own print setup under its reference ID, while new bills share
        ' "Arrear Bill".
        If rbOldBill.Checked Then Return Trim(cmbReferenceID.Text)
        Return "Arrear Bill"
    End Function

    ''' <summary>Month columns are printed only with "Print Details of Each Month".</summary>
    Private Function IsPrintCol(ByVal iCol As Integer) As Boolean
        ' Columns with zero width in row 2 are never printed or exported.
        Return Val(Grid.get_TextMatrix(2, iCol)) > 0 And (chkMonthDetails.Checked Or Trim(Grid.get_TextMatrix(6, iCol)) <> "M")
    End Function

    Private Sub StartPrint()
        strPrintSetupSource = PrintSource()
        ' Each setting falls back to a default when setup gives 0 or empty: a ratio of 15, a font
        ' size of 11 pixels and Verdana.
        PrnPixelRatioX = Val(GetPrintSetupEnvironment("Width_Ratio_Col", strPrintSetupSource))
        If PrnPixelRatioX = 0 Then PrnPixelRatioX = 15
        NormalFontSize = Val(GetPrintSetupEnvironment("Normal_Font_Size", strPrintSetupSource))
        If NormalFontSize = 0 Then NormalFontSize = 11
        NormalFontFace = Trim(GetPrintSetupEnvironment("Normal_Font_Face", strPrintSetupSource))
        If NormalFontFace = "" Then NormalFontFace = "Verdana"
        CenterAline.Alignment = StringAlignment.Center
        ' The header flag, page number and iRR are reset, because PD_PrintPage resumes from iRR on
        ' each page.
        IsReportHeader = True
        Page = 1
        iRR = Grid.FixedRows
    End Sub

    Private Sub PrintRow(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal iRow As Integer, ByVal fnt As Font)
        ' The loop starts at FixedCols-1 so the last fixed column, holding the row labels, is
        ' printed too.
        For iCC = Grid.FixedCols - 1 To Grid.Cols - 1
            If IsPrintCol(iCC) Then
                strTemp = Grid.get_TextMatrix(iRow, iCC)
                ' The title row gets the row 3 text appended.
                If iRow = Grid.FixedRows - 1 Then strTemp = strTemp & " " & Grid.get_TextMatrix(3, iCC)
                ' Heads whose type starts with "S" are left aligned; numbers are right aligned.
                AligmentPara = IIf(Mid(Grid.get_TextMatrix(HDRROW, iCC), 1, 1) = "S", prnObj.LeftAline, prnObj.RightAline)
                ' The width is row 2 divided by the ratio; for example, 1500 / 15 gives 100.
                prnObj.PrintField(e, Trim(strTemp), Val(Grid.get_TextMatrix(2, iCC)) / PrnPixelRatioX, 5, AligmentPara, fnt, Brushes.Black)
            End If
        Next
        prnObj.NewLine(5)
        e.Graphics.DrawLine(Pens.Black, LeftMarg, prnObj.CurLine, e.MarginBounds.Right, prnObj.CurLine)
    End Sub

    ''' <summary>Firm and bill title once, then on every page its number, the column titles and
    ''' as many employee rows as fit; the foot note after the total row.</summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        ' The fonts are sized in pixels from the setup values.
        MyFont = New Font(NormalFontFace, NormalFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
        MyTempFont = New Font(NormalFontFace, NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)
        HeightOfNextLine = MyFont.GetHeight(e.Graphics)
        LeftMarg = e.MarginBounds.Left
        YCo_ordinate = e.MarginBounds.Top
        ' The firm name and bill title print only on the first page.
        If IsReportHeader Then
            e.Graphics.DrawString(Trim(G__COMPANYNAME), MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, HeightOfNextLine), CenterAline)
            YCo_ordinate += HeightOfNextLine
            e.Graphics.DrawString(Trim(txtBillTitle.Text), MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, HeightOfNextLine), CenterAline)
            YCo_ordinate += HeightOfNextLine * 2
            IsReportHeader = False
        End If
        e.Graphics.DrawString("Page : " & Page, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate += HeightOfNextLine
        prnObj.StartPrintFrom(LeftMarg, YCo_ordinate)
        ' The column titles repeat at the top of every page.
        PrintRow(e, Grid.FixedRows - 1, MyTempFont)
        Do While iRR < Grid.Rows
            ' The last row is the total row and prints bold.
            PrintRow(e, iRR, IIf(iRR = Grid.Rows - 1, MyTempFont, MyFont))
            iRR += 1
            ' The break is tested only while rows remain, so a full last page adds no blank page;
            ' iRR keeps the next row for the following call.
            If iRR < Grid.Rows And prnObj.CurLine + HeightOfNextLine > e.MarginBounds.Bottom Then
                Page += 1
                e.HasMorePages = True
                Exit Sub
            End If
        Loop
        e.Graphics.DrawString(Trim(txtFootNote.Text), MyFont, Brushes.Black, LeftMarg, prnObj.CurLine + HeightOfNextLine)
        ' A preview and a print after it each start from the first row.
        StartPrint()
    End Sub

    Private Sub cmdSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        Dim objDialog As New frmReportSetupDialog
        ' The dialog edits the setup under the same source key that StartPrint reads.
        objDialog.strSource = PrintSource()
        objDialog.ShowDialog()
    End Sub

    Private Sub cmdPageSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPageSetting.Click
        Call New IntactPrinting.IntactPrinterSetup(PrintSource(), PD).ShowPageSetupDialog()
    End Sub

    Private Sub cmdPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintPreview.Click
        ' Preview and print both require print permission.
        If Perm.Print <> "Y" Then
            MsgBox("You are not authorised to print Arrear Bill.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' StartPrint runs before the dialog opens so the page and row counters begin fresh.
        StartPrint()
        Call New IntactPrinting.IntactPrinterSetup(PrintSource(), PD).ShowPrintPreviewDialog()
    End Sub

    Private Sub cmdPrintReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintReport.Click
        If Perm.Print <> "Y" Then
            MsgBox("You are not authorised to print Arrear Bill.", MsgBoxStyle.Information)
            Exit Sub
        End If
        StartPrint()
        Call New IntactPrinting.IntactPrinterSetup(PrintSource(), PD).ShowPrintDialog()
    End Sub

    ''' <summary>The printed columns, titles first, as numbers where the head is not text.</summary>
    Private Sub cmdSedExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSedExcel.Click
        Dim xlApp As New Excel.Application
        xlApp.Caption = "Arrear Bill"
        xlApp.Workbooks.Add()
        ' The title goes in A1 and the grid starts at sheet row 2.
        xlApp.Cells.Range("A1").Value = Trim(txtBillTitle.Text)
        Dim r As Integer = 2
        For iRR = Grid.FixedRows - 1 To Grid.Rows - 1
            ' intTemp starts at 65 for each row, goes up once per printed column and is handed to
            ' ExcelCol to name the cell.
            intTemp = 65
            For iCC = Grid.FixedCols - 1 To Grid.Cols - 1
                If IsPrintCol(iCC) Then
                    strTemp = Trim(Grid.get_TextMatrix(iRR, iCC))
                    If iRR = Grid.FixedRows - 1 Then
                        xlApp.Cells.Range(ExcelCol(intTemp).Trim & r).Value = Trim(strTemp & " " & Grid.get_TextMatrix(3, iCC))
                    ElseIf Mid(Grid.get_TextMatrix(HDRROW, iCC), 1, 1) = "S" Or iCC < Grid.FixedCols Or strTemp = "" Or Not IsNumeric(strTemp) Then
                        xlApp.Cells.Range(ExcelCol(intTemp).Trim & r).Value = strTemp
                    Else
                        xlApp.Cells.Range(ExcelCol(intTemp).Trim & r).Value = DeformatNum(strTemp)
                        xlApp.Cells.Range(ExcelCol(intTemp).Trim & r).NumberFormat = "#,##0.00"
                    End If
                    intTemp += 1
                End If
            Next
            r += 1
        Next
        ' Excel is shown only when the sheet is complete and is left open for the user.
        xlApp.Visible = True
    End Sub
#End Region

End Class
