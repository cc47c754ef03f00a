' Fills the tax, education cess and total tax columns of the arrear bill grid for rows whose
' serial number in column 9 lies in the range typed by the user. DistTaxMonthWise sums the
' net-amount columns of pay bills dated within a month range. DistTaxPerAmt instead takes a
' percentage of each row's net amount, or one fixed amount. Both share the same serial-range
' defaults, round-to-ten option and cess rules, then recalculate each row's cash amount and the
' column totals. Saving first runs the distribution-column check.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB = Microsoft.VisualBasic
Partial Public Class frmArrearBill
    Inherits System.Windows.Forms.Form

    Private Sub DistTaxMonthWise()
        Dim dtmPTG As Date
        Dim dtmPTGTo As Date
        Dim iLoop As Integer
        Dim iLoop1 As Integer
        Dim dblEduCess As Double
        Dim iLowSr As Integer
        Dim iMaxSr As Integer
        Dim dblTotNetAmt As Double
        Dim dtmPayBillDate As Date
        ' Both ends are moved to the first of their month so they compare with pay-bill dates
        ' built as day 1, making the range whole months, inclusive at both ends.
        dtmPTG = New Date(dtPostToGPFFrom.Value.Year, dtPostToGPFFrom.Value.Month, 1)
        dtmPTGTo = New Date(dtPostToGPFTo.Value.Year, dtPostToGPFTo.Value.Month, 1)
        ' A blank bound defaults to 1 or 99999, so a blank From with To of 50 selects serials 1 to
        ' 50, and both blank selects every row up to serial 99999.
        If Trim(txtSrFrom.Text) = "" And Trim(txtSrTo.Text) = "" Then
            iLowSr = 1
            iMaxSr = 99999
        ElseIf Trim(txtSrFrom.Text) = "" Then
            iLowSr = 1
            iMaxSr = Val(txtSrTo.Text)
        ElseIf Trim(txtSrTo.Text) = "" Then
            iMaxSr = 99999
            iLowSr = Val(txtSrFrom.Text)
        Else
            iLowSr = Val(txtSrFrom.Text)
            iMaxSr = Val(txtSrTo.Text)
        End If
        ' The loop stops at Rows - 2, so the last grid row is never distributed.
        For iLoop = Grid.FixedRows To Grid.Rows - 2
            If Val(Grid.get_TextMatrix(iLoop, 9)) >= iLowSr And Val(Grid.get_TextMatrix(iLoop, 9)) <= iMaxSr Then
                dblTotNetAmt = 0
                For iLoop1 = Grid.FixedCols To Grid.Cols - 1
                    ' Header rows hold per-column data: row 0 the head ID, row 4 a code, row 6 a
                    ' flag, rows 7 and 8 the month and year. Only net-amount head columns outside
                    ' the S__, SB_ and T kinds add to the sum.
                    If Trim(Grid.get_TextMatrix(4, iLoop1)) <> "S__" Then
                        If Trim(Grid.get_TextMatrix(4, iLoop1)) <> "SB_" Then
                            If Trim(Grid.get_TextMatrix(6, iLoop1)) <> "T" Then
                                If Trim(Grid.get_TextMatrix(0, iLoop1)) = Trim(strNetAmtHeadID) Then
                                    ' Row 8 text is the year and row 7 text the month; the
                                    ' implicit text-to-integer conversion depends on Option Strict
                                    ' Off.
                                    dtmPayBillDate = New Date(Grid.get_TextMatrix(8, iLoop1), Grid.get_TextMatrix(7, iLoop1), 1)
                                    If dtmPayBillDate >= dtmPTG And dtmPayBillDate <= dtmPTGTo Then
                                        dblTotNetAmt = dblTotNetAmt + CommonLibrary.MSNum(Grid.get_TextMatrix(iLoop, iLoop1))
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
                If chkRoundTen.Checked = True Then
                    ' Rounds up to the next multiple of ten, so 1234.5 becomes 1240 while 1230
                    ' stays 1230.
                    dblTotNetAmt = System.Math.Ceiling(dblTotNetAmt / 10) * 10
                End If
                If Trim(txtEduCess.Text) = "" Then
                    dblEduCess = 0
                Else
                    ' Cess is taken on the already rounded tax, so tax 1240 at 3 percent gives
                    ' 37.2, and Int makes it 37 when decimals are removed.
                    dblEduCess = (dblTotNetAmt * Val(txtEduCess.Text)) / 100
                    If chkRemDecVal.Checked = True Then
                        dblEduCess = Int(dblEduCess)
                    End If
                End If
                Grid.set_TextMatrix(iLoop, iColTax, CommonLibrary.FormatNum(dblTotNetAmt, 2))
                Grid.set_TextMatrix(iLoop, iColEduCess, CommonLibrary.FormatNum(dblEduCess, 2))
                Grid.set_TextMatrix(iLoop, iColTotTax, CommonLibrary.FormatNum(dblTotNetAmt + dblEduCess, 2))
                ' Cash amount is recalculated per row only after the tax columns are written,
                ' since it depends on the new values.
                CalcCashAmt(iLoop)
            End If
        Next
        ' Totals are rebuilt once after every selected row is updated rather than per row.
        CalculateColumnTotal()
    End Sub

    Private Sub DistTaxPerAmt()
        Dim dblEduCess As Double
        Dim iLoop As Integer
        Dim iLowSr As Integer
        Dim iMaxSr As Integer
        Dim dblTax As Double
        Dim dblNetAmt As Double
        If Trim(txtSrFrom.Text) = "" And Trim(txtSrTo.Text) = "" Then
            iLowSr = 1
            iMaxSr = 99999
        ElseIf Trim(txtSrFrom.Text) = "" Then
            iLowSr = 1
            iMaxSr = Val(txtSrTo.Text)
        ElseIf Trim(txtSrTo.Text) = "" Then
            iMaxSr = 99999
            iLowSr = Val(txtSrFrom.Text)
        Else
            iLowSr = Val(txtSrFrom.Text)
            iMaxSr = Val(txtSrTo.Text)
        End If

        For iLoop = Grid.FixedRows To Grid.Rows - 2
            If Val(Grid.get_TextMatrix(iLoop, 9)) >= iLowSr And Val(Grid.get_TextMatrix(iLoop, 9)) <= iMaxSr Then
                dblNetAmt = CommonLibrary.MSNum(Grid.get_TextMatrix(iLoop, iColNetAmt))
                ' With the percentage option, net 20000 at 10 gives tax 2000; otherwise every
                ' selected row receives the same rupee amount whatever its net amount.
                If rdbNetAmtPer.Checked = True Then
                    dblTax = (dblNetAmt * Val(txtNetAmtPer.Text)) / 100
                Else
                    dblTax = Val(txtNetAmtRs.Text)
                End If
                If chkRoundTen.Checked = True Then
                    dblTax = System.Math.Ceiling(dblTax / 10) * 10
                End If
                If Trim(txtEduCess.Text) = "" Then
                    dblEduCess = 0
                Else
                    dblEduCess = (dblTax * Val(txtEduCess.Text)) / 100
                    If chkRemDecVal.Checked = True Then
                        dblEduCess = Int(dblEduCess)
                    End If
                End If
                Grid.set_TextMatrix(iLoop, iColTax, CommonLibrary.FormatNum(dblTax, 2))
                Grid.set_TextMatrix(iLoop, iColEduCess, CommonLibrary.FormatNum(dblEduCess, 2))
                Grid.set_TextMatrix(iLoop, iColTotTax, CommonLibrary.FormatNum(dblTax + dblEduCess, 2))
                CalcCashAmt(iLoop)
            End If
        Next
        CalculateColumnTotal()
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        ' Distribution columns are checked before the data is saved; a Cancel there stops the save.
        CheckDistributionCol()
        If IsDistCheckCancelled Then
            Exit Sub
        End If
        SaveData()
    End Sub

    ''' <summary>
    ''' Exit goes through ExitPoint, which closes the form.
    ''' </summary>
    Private Sub cmbExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbExit.Click
        ExitPoint()
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub
End Class
