' Fills and balances the arrear bill grid, whose fixed header rows describe each column: pay head
' ID in row 0, a total flag in row 1, kind in row 4, Due/Drawn in row 5, month "M" or total "T" in
' row 6, month and year in rows 7 and 8. Data rows carry the employee ID in column 4 and the
' serial number in column 9, and the last row holds column totals. FillGridByData loads each
' employee's month values and sums each run of month columns into the total column that follows
' it. The GPF/EPF routines then split each row's net amount, leaving cash as the remainder and
' recomputing totals, while CheckDistributionCol verifies that the split balances.
Partial Public Class frmArrearBill
    Inherits System.Windows.Forms.Form

#Region "Class level Variable"
    ''' <summary>
    ''' Cleared at the start of every CheckDistributionCol run and set True only when the user
    ''' cancels at a mismatch, so it reflects the latest check only.
    ''' </summary>
    Dim IsDistCheckCancelled As Boolean
#End Region

#Region "Filling Grid by table"
    Private Sub FillGridByData()
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display the Arrear Bill.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim iRow, iCol As Integer
        ShowWaitWindow()
        ' Stops at Rows - 2 so the last row, which holds column totals, is never filled as an
        ' employee.
        For iRow = Grid.FixedRows To Grid.Rows - 2
            For iCol = Grid.FixedCols To Grid.Cols - 1
                If Trim(Grid.get_TextMatrix(4, iCol)) = "S__" Then
                    Dim strValue As String
                    strValue = GetPayHeadStringValue(Trim(Grid.get_TextMatrix(0, iCol)), Grid.get_TextMatrix(iRow, 4), 0, 0, cmbArrearFormatID.Text)
                    Grid.set_TextMatrix(iRow, iCol, Trim(strValue))
                ElseIf Trim(Grid.get_TextMatrix(4, iCol)) <> "SB_" Then
                    Dim dNetAmt As Double
                    dNetAmt = 0
                    While (True)
                        If Trim(Grid.get_TextMatrix(6, iCol)) = "M" Then
                            Dim dblValue As Double
                            ' An old bill reads amounts already stored for the bill in
                            ' cmbReferenceID, while a new one computes them for the format in
                            ' cmbArrearFormatID, scaled by the employee's attendance factor for
                            ' that month.
                            If rbOldBill.Checked = True Then
                                dblValue = GetArrearHeadOldValue(Trim(Grid.get_TextMatrix(0, iCol)), Grid.get_TextMatrix(iRow, 4), Trim(Grid.get_TextMatrix(8, iCol)), Trim(Grid.get_TextMatrix(7, iCol)), Trim(Grid.get_TextMatrix(5, iCol)), cmbReferenceID.Text)
                                Grid.set_TextMatrix(iRow, iCol, FormatNum(dblValue, 2))
                            Else
                                dblValue = GetArrearHeadValue(Trim(Grid.get_TextMatrix(0, iCol)), Grid.get_TextMatrix(iRow, 4), Trim(Grid.get_TextMatrix(8, iCol)), Trim(Grid.get_TextMatrix(7, iCol)), cmbArrearFormatID.Text, GetAttendanceFactor(Grid.get_TextMatrix(iRow, 4), Trim(Grid.get_TextMatrix(7, iCol)), Trim(Grid.get_TextMatrix(8, iCol))), Trim(Grid.get_TextMatrix(5, iCol)))
                                Grid.set_TextMatrix(iRow, iCol, FormatNum(dblValue, 2))
                            End If
                            dNetAmt += dblValue
                        End If

                        If Trim(Grid.get_TextMatrix(6, iCol)) = "T" Then
                            Grid.set_TextMatrix(iRow, iCol, FormatNum(dNetAmt, 2))
                            ' For an old bill, the GPF, total tax, tax, education cess, cash and
                            ' EPF totals are overwritten by what was actually posted or stored for
                            ' the bill, using the year and month of dtPostOn, instead of the run
                            ' sum.
                            If rbOldBill.Checked = True Then
                                If iCol = iColGPF Then
                                    Grid.set_TextMatrix(iRow, iCol, FormatNum(GetGPFPostedAmtToEmployee(cmbReferenceID.Text, Grid.get_TextMatrix(iRow, 4), dtPostOn.Value.Year, dtPostOn.Value.Month), 2))
                                ElseIf iCol = iColTotTax Then
                                    Grid.set_TextMatrix(iRow, iCol, FormatNum(GetIncomeTaxPostedAmtToEmployee(cmbReferenceID.Text, Grid.get_TextMatrix(iRow, 4), dtPostOn.Value.Year, dtPostOn.Value.Month), 2))
                                ElseIf iCol = iColTax Or iCol = iColEduCess Or iCol = iColCash Then
                                    Grid.set_TextMatrix(iRow, iCol, FormatNum(GetArearRestDistFieldValue(cmbReferenceID.Text, Grid.get_TextMatrix(iRow, 4), Grid.get_TextMatrix(0, iCol)), 2))
                                ElseIf iCol = iColEPF Then
                                    Grid.set_TextMatrix(iRow, iCol, FormatNum(GetDeductionPostedAmtToEmployee(cmbReferenceID.Text, Grid.get_TextMatrix(9, iCol), Grid.get_TextMatrix(iRow, 4), dtPostOn.Value.Year, dtPostOn.Value.Month), 2))
                                End If
                            End If
                            Exit While
                        End If
                        iCol += 1
                        ' Reaching the grid edge without a total column ends the run; the For then
                        ' also ends for this row.
                        If iCol >= Grid.Cols Then Exit While
                    End While
                Else
                    ' "SB_" columns are blanked in every row.
                    Grid.set_TextMatrix(iRow, iCol, "")
                End If
            Next
        Next
        ' Column totals are computed once after all rows are filled.
        CalculateColumnTotal()
        HideWaitWindow()
    End Sub

    Private Function GetArrearHeadOldValue(ByVal PayHeadID As String, ByVal EmpID As Long, ByVal forYear As Integer, ByVal forMonthNumber As Integer, ByVal DueDrawn As String, ByVal BillReferenceID As String) As Double
        Dim con As Object = New OleDb.OleDbConnection
        con.ConnectionString = ConString
        con.open()
        ' OleDb binds "?" markers by position, not by name, so the parameters must be added in the
        ' same order as the markers.
        Dim cmd As New OleDb.OleDbCommand("Select PayAmt From PS_ArrearBillDetails Where Emp_ID=? And P_Year=? And P_Mon=? And PayHead=? And Due_Drawn=? And ArrearBillID=?", con)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@Emp_ID", EmpID))
        cmd.Parameters.Add(New OleDb.OleDbParameter("@P_Year", forYear))
        cmd.Parameters.Add(New OleDb.OleDbParameter("@P_Mon", forMonthNumber))
        cmd.Parameters.Add(New OleDb.OleDbParameter("@PayHead", Trim(PayHeadID)))
        cmd.Parameters.Add(New OleDb.OleDbParameter("@Due_Drawn", Trim(DueDrawn)))
        cmd.Parameters.Add(New OleDb.OleDbParameter("@ArrearBillID", Trim(BillReferenceID)))

        ' No matching row gives Nothing, which converts to 0; a DBNull value or any query error
        ' lands in the Catch and also yields 0.
        Try
            GetArrearHeadOldValue = cmd.ExecuteScalar
        Catch ex As Exception
            GetArrearHeadOldValue = 0
        End Try
        con.Close()
    End Function
#End Region

#Region "Distribution of Net Amount"
    ''' <summary>
    ''' Recomputes one row's total for the head of column iCol after a month cell changes.
    ''' </summary>
    Private Sub CalculateMonthTotal(ByVal iRw As Integer, ByVal iCol As Integer)
        Dim iLCol As Integer
        Dim chkValue As String
        Dim chkTotAmtFrSpHead As Double
        chkTotAmtFrSpHead = 0
        ' The income tax, GPF and cash branches walk left from the column just before their fixed
        ' total column while the head ID still matches, so they sum only the month columns
        ' directly left of that total; iCol merely selects the branch. For example, tax months in
        ' columns 20 to 22 with iColTax at 23 give 23 = 20 + 21 + 22.
        If Trim(Grid.get_TextMatrix(0, iCol)) = Trim(strIncomeTaxHeadID) Then
            iLCol = iColTax - 1
            While (1 = 1)
                If Trim(Grid.get_TextMatrix(0, iLCol)) <> Trim(strIncomeTaxHeadID) Then Exit While
                chkTotAmtFrSpHead = chkTotAmtFrSpHead + DeformatNum(Grid.get_TextMatrix(iRw, iLCol))
                iLCol = iLCol - 1
            End While
            Grid.set_TextMatrix(iRw, iColTax, FormatNum(chkTotAmtFrSpHead, 2))

        ElseIf Trim(Grid.get_TextMatrix(0, iCol)) = Trim(strGPFHeadID) Then
            iLCol = iColGPF - 1
            While (1 = 1)
                If Trim(Grid.get_TextMatrix(0, iLCol)) <> Trim(strGPFHeadID) Then Exit While
                chkTotAmtFrSpHead = chkTotAmtFrSpHead + DeformatNum(Grid.get_TextMatrix(iRw, iLCol))
                iLCol = iLCol - 1
            End While
            Grid.set_TextMatrix(iRw, iColGPF, FormatNum(chkTotAmtFrSpHead, 2))

        ElseIf Trim(Grid.get_TextMatrix(0, iCol)) = Trim(strCashHeadID) Then
            iLCol = iColCash - 1
            While (1 = 1)
                If Trim(Grid.get_TextMatrix(0, iLCol)) <> Trim(strCashHeadID) Then Exit While
                chkTotAmtFrSpHead = chkTotAmtFrSpHead + DeformatNum(Grid.get_TextMatrix(iRw, iLCol))
                iLCol = iLCol - 1
            End While
            Grid.set_TextMatrix(iRw, iColCash, FormatNum(chkTotAmtFrSpHead, 2))
        Else
            ' For any other head, this steps back to the first month column of the run sharing
            ' this head ID (a Due run's total column ends the walk back from a Drawn month), then
            ' sums its month columns rightward into the head's total column.
            iLCol = iCol
            chkValue = Grid.get_TextMatrix(0, iCol)
            While Trim(Grid.get_TextMatrix(0, iLCol)) = Trim(chkValue) And Trim(Grid.get_TextMatrix(6, iLCol)) = "M"
                iLCol = iLCol - 1
            End While
            iLCol += 1
            chkTotAmtFrSpHead = 0
            While Trim(Grid.get_TextMatrix(0, iLCol)) = Trim(chkValue) And Trim(Grid.get_TextMatrix(6, iLCol)) = "M"
                chkTotAmtFrSpHead = chkTotAmtFrSpHead + DeformatNum(Grid.get_TextMatrix(iRw, iLCol))
                iLCol += 1
                ' The walk stops at the last column, which then receives the total if no total
                ' column was met first.
                If iLCol = Grid.Cols - 1 Then Exit While
            End While
            Grid.set_TextMatrix(iRw, iLCol, FormatNum(chkTotAmtFrSpHead, 2))

        End If
    End Sub

    ''' <summary>
    ''' Only columns flagged "Y" in header row 1 are totalled, over employee rows only, into the
    ''' last row.
    ''' </summary>
    Private Sub CalculateColumnTotal()
        Dim iCol, iRw As Integer
        Dim valu As Double = 0
        For iCol = Grid.FixedCols To Grid.Cols - 1
            If Trim(Grid.get_TextMatrix(1, iCol)) = "Y" Then
                valu = 0
                For iRw = Grid.FixedRows To Grid.Rows - 2
                    valu = valu + DeformatNum(Grid.get_TextMatrix(iRw, iCol))
                Next
                Grid.set_TextMatrix(Grid.Rows - 1, iCol, FormatNum(valu, 2))
                ' Each flagged column's grand total is also added to chkTotAmt, which this method
                ' does not reset.
                chkTotAmt += valu
            End If
        Next
    End Sub

    ''' <summary>
    ''' Checks that each row's net amount equals total tax plus GPF plus EPF plus cash.
    ''' </summary>
    Private Sub CheckDistributionCol()
        Dim iRw As Integer
        Dim dblChkNetAmt, dblChkTot, dblChkGPF, dblChkEPF, dblChkCash As Double
        Dim chkNetAmt As String
        IsDistCheckCancelled = False
        For iRw = Grid.FixedRows To Grid.Rows - 2
            dblChkNetAmt = DeformatNum(Grid.get_TextMatrix(iRw, iColNetAmt))
            dblChkTot = DeformatNum(Grid.get_TextMatrix(iRw, iColTotTax))
            dblChkGPF = DeformatNum(Grid.get_TextMatrix(iRw, iColGPF))
            dblChkEPF = DeformatNum(Grid.get_TextMatrix(iRw, iColEPF))
            dblChkCash = DeformatNum(Grid.get_TextMatrix(iRw, iColCash))
            ' The difference is compared after rounding to two decimals, as the amounts are read
            ' back from two-decimal text. For example, net 1000 against tax 100, GPF 500 and cash
            ' 390 reports a difference of 10.
            If Math.Round(dblChkNetAmt - (dblChkTot + dblChkGPF + dblChkEPF + dblChkCash), 2) <> 0 Then
                ' The message shows the unrounded difference and the row's serial number from
                ' column 9.
                chkNetAmt = "There is difference of Rs. " & dblChkNetAmt - (dblChkTot + dblChkGPF + dblChkEPF + dblChkCash) & " while distribution of Net Amount among Income Tax, GPF and Cash at Sr.No." & Grid.get_TextMatrix(iRw, 9) & "."
                ' Cancel stops checking the remaining rows and tells the caller not to save, while OK
                ' continues with the next row.
                If MsgBox(chkNetAmt, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
                    IsDistCheckCancelled = True
                    Exit Sub
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' For GPF/EPF, the rest-to-GPF option takes precedence over the month-wise and percent/amount
    ''' choices; any other distribution field text does nothing.
    ''' </summary>
    Private Sub cmdGPFCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGPFCalc.Click
        If Trim(cmbDistField.Text) = "GPF/EPF" Then
            If chkRestAmtToGPF.Checked = True Then
                TransRestAmtToGPF()
            ElseIf rdbNetAmtMonth.Checked Then
                DistGPFMonthWise()
            Else
                DistGPFPerAmt()
            End If
        ElseIf Trim(cmbDistField.Text) = "Income Tax" Then
            If rdbNetAmtMonth.Checked Then
                DistTaxMonthWise()
            Else
                DistTaxPerAmt()
            End If
        End If
    End Sub

    Private Sub DistGPFMonthWise()
        ' Both bounds are moved to the first of their month, so the day picked does not affect
        ' which month columns are included.
        Dim frmDt As New Date(dtPostToGPFFrom.Value.Year, dtPostToGPFFrom.Value.Month, 1)
        Dim toDt As New Date(dtPostToGPFTo.Value.Year, dtPostToGPFTo.Value.Month, 1)
        Dim chkDt As Date
        Dim iCol, iRw, frmSr, toSr As Integer
        Dim dblChkNetAmt As Double
        ' Serial bounds default to 1 and 99999 when blank. For example, from "5" and a blank upper
        ' bound covers serials 5 to 99999; Val reads non-numeric text as 0.
        If Trim(txtSrFrom.Text) = "" And Trim(txtSrTo.Text) = "" Then
            frmSr = 1
            toSr = 99999
        ElseIf Trim(txtSrFrom.Text) = "" Then
            frmSr = 1
            toSr = Val(txtSrTo.Text)
        ElseIf Trim(txtSrTo.Text) = "" Then
            toSr = 99999
            frmSr = Val(txtSrFrom.Text)
        Else
            frmSr = Val(txtSrFrom.Text)
            toSr = Val(txtSrTo.Text)
        End If
        For iRw = Grid.FixedRows To Grid.Rows - 2
            ' Only rows whose serial number in column 9 lies within the range are changed; others
            ' keep their amounts.
            If Val(Grid.get_TextMatrix(iRw, 9)) >= frmSr And Val(Grid.get_TextMatrix(iRw, 9)) <= toSr Then
                dblChkNetAmt = 0
                For iCol = Grid.FixedCols To Grid.Cols - 1
                    If Trim(Grid.get_TextMatrix(4, iCol)) <> "S__" Then
                        If Trim(Grid.get_TextMatrix(4, iCol)) <> "SB_" Then
                            If Trim(Grid.get_TextMatrix(6, iCol)) <> "T" Then
                                ' Only the net amount head's month columns count, and only if
                                ' their year (row 8) and month (row 7) fall within the range. For
                                ' example, April to June includes those three months of that year.
                                If Trim(Grid.get_TextMatrix(0, iCol)) = Trim(strNetAmtHeadID) Then
                                    chkDt = New Date(CInt(Grid.get_TextMatrix(8, iCol)), CInt(Grid.get_TextMatrix(7, iCol)), 1)
                                    If chkDt >= frmDt And chkDt <= toDt Then dblChkNetAmt += MSNum(Grid.get_TextMatrix(iRw, iCol))
                                End If
                            End If
                        End If
                    End If
                Next
                ' Rounds up, not to nearest: 1231 becomes 1240, while 1230 stays.
                If chkRoundTen.Checked Then dblChkNetAmt = Math.Ceiling(dblChkNetAmt / 10) * 10  ''''   If round to 10

                ' Employees without GPF get the amount in EPF instead; the column not chosen keeps
                ' whatever it held, and CalcCashAmt subtracts both.
                If IsGPFApplicable(Grid.get_TextMatrix(iRw, 4)) = False Then            '''''''For EPF Employee
                    Grid.set_TextMatrix(iRw, iColEPF, FormatNum(dblChkNetAmt, 2))
                Else
                    Grid.set_TextMatrix(iRw, iColGPF, FormatNum(dblChkNetAmt, 2))
                End If
                CalcCashAmt(iRw)
            End If
        Next
        CalculateColumnTotal()
    End Sub

    ''' <summary>
    ''' Sets cash to whatever remains of the net amount, so the row passes CheckDistributionCol. For
    ''' example, net 1000, total tax 100 and GPF 500 leave cash 400; nothing prevents a negative
    ''' cash amount when the other parts exceed net.
    ''' </summary>
    Private Sub CalcCashAmt(ByVal rr As Integer)
        Dim dblChkNetAmt As Double
        dblChkNetAmt = MSNum(Grid.get_TextMatrix(rr, iColNetAmt)) - (MSNum(Grid.get_TextMatrix(rr, iColTotTax)) + MSNum(Grid.get_TextMatrix(rr, iColGPF)) + MSNum(Grid.get_TextMatrix(rr, iColEPF)))
        Grid.set_TextMatrix(rr, iColCash, FormatNum(dblChkNetAmt, 2))
    End Sub

    Private Sub DistGPFPerAmt()
        Dim iRw, frmSr, toSr As Integer
        Dim dblSalAmt, dblNetAmt As Double
        If Trim(txtSrFrom.Text) = "" And Trim(txtSrTo.Text) = "" Then
            frmSr = 1
            toSr = 99999
        ElseIf Trim(txtSrFrom.Text) = "" Then
            frmSr = 1
            toSr = Val(txtSrTo.Text)
        ElseIf Trim(txtSrTo.Text) = "" Then
            toSr = 99999
            frmSr = Val(txtSrFrom.Text)
        Else
            frmSr = Val(txtSrFrom.Text)
            toSr = Val(txtSrTo.Text)
        End If
        For iRw = Grid.FixedRows To Grid.Rows - 2
            If Val(Grid.get_TextMatrix(iRw, 9)) >= frmSr And Val(Grid.get_TextMatrix(iRw, 9)) <= toSr Then
                dblSalAmt = MSNum(Grid.get_TextMatrix(iRw, iColNetAmt))
                If rdbNetAmtPer.Checked Then
                    ' A percentage of each row's own net amount: 10% of 12345 is 1234.5, or 1240
                    ' when rounded to ten.
                    dblNetAmt = dblSalAmt * Val(txtNetAmtPer.Text) / 100
                Else
                    ' A fixed rupee amount is applied unchanged to every selected row, whatever
                    ' its net amount.
                    dblNetAmt = Val(txtNetAmtRs.Text)
                End If
                If chkRoundTen.Checked Then dblNetAmt = Math.Ceiling(dblNetAmt / 10) * 10  ''''   If round to 10

                If IsGPFApplicable(Grid.get_TextMatrix(iRw, 4)) = False Then            '''''''For EPF Employee
                    Grid.set_TextMatrix(iRw, iColEPF, FormatNum(dblNetAmt, 2))
                Else
                    Grid.set_TextMatrix(iRw, iColGPF, FormatNum(dblNetAmt, 2))
                End If
                CalcCashAmt(iRw)
            End If
        Next
        CalculateColumnTotal()
    End Sub

    ''' <summary>
    ''' Moves everything left after total tax into GPF, or EPF for non-GPF employees, without
    ''' rounding.
    ''' </summary>
    Private Sub TransRestAmtToGPF()
        Dim iRw, frmSr, toSr As Integer
        Dim dblNAmt, dblTaxAmt, dblNetAmt As Double
        If Trim(txtSrFrom.Text) = "" And Trim(txtSrTo.Text) = "" Then
            frmSr = 1
            toSr = 99999
        ElseIf Trim(txtSrFrom.Text) = "" Then
            frmSr = 1
            toSr = Val(txtSrTo.Text)
        ElseIf Trim(txtSrTo.Text) = "" Then
            toSr = 99999
            frmSr = Val(txtSrFrom.Text)
        Else
            frmSr = Val(txtSrFrom.Text)
            toSr = Val(txtSrTo.Text)
        End If
        For iRw = Grid.FixedRows To Grid.Rows - 2
            If Val(Grid.get_TextMatrix(iRw, 9)) >= frmSr And Val(Grid.get_TextMatrix(iRw, 9)) <= toSr Then
                dblNAmt = MSNum(Grid.get_TextMatrix(iRw, iColNetAmt))
                dblTaxAmt = MSNum(Grid.get_TextMatrix(iRw, iColTotTax))
                dblNetAmt = dblNAmt - dblTaxAmt

                If IsGPFApplicable(Grid.get_TextMatrix(iRw, 4)) = False Then            '''''''For EPF Employee
                    Grid.set_TextMatrix(iRw, iColEPF, FormatNum(dblNetAmt, 2))
                Else
                    Grid.set_TextMatrix(iRw, iColGPF, FormatNum(dblNetAmt, 2))
                End If

                ' Cash comes out as zero unless the other of GPF and EPF already holds an amount,
                ' which then shows as negative cash.
                CalcCashAmt(iRw)
            End If
        Next
        CalculateColumnTotal()
    End Sub


#End Region

End Class
