' Fills the bonus grid's deduction columns for rows whose serial in column 9 lies within the
' From/To boxes. DistTaxPerAmt writes tax, education cess and their total. TransRestAmtToGPF moves
' what remains after total tax into the GPF or EPF column, so it depends on total tax already
' being set. Both recompute each touched row's cash through CalcCashAmt and then refresh the
' column totals.
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class frmBonusBil
	Inherits System.Windows.Forms.Form

#Region "Main grid"

	Private Sub TransRestAmtToGPF()
		Dim dRestAmt, dNetAmount, dTaxPayable As Double
		Dim dSrFrom, dSrTo As Integer
		Dim i As Integer
		' A blank From box means 1 and a blank To box means 99999, so leaving both blank selects
		' every serial up to 99999.
		If Trim(txtSrFrom.Text) = "" And Trim(txtSrTo.Text) = "" Then
			dSrFrom = 1
			dSrTo = 99999
		ElseIf Trim(txtSrFrom.Text) = "" Then
			dSrFrom = 1
			dSrTo = Val(txtSrTo.Text)
		ElseIf Trim(txtSrTo.Text) = "" Then
			dSrTo = 99999
			dSrFrom = Val(txtSrFrom.Text)
		Else
			dSrFrom = Val(txtSrFrom.Text)
			dSrTo = Val(txtSrTo.Text)
		End If

		For i = Grid.FixedRows To Grid.Rows - 2
			If (Val(Grid.get_TextMatrix(i, 9)) >= dSrFrom) And (Val(Grid.get_TextMatrix(i, 9)) <= dSrTo) Then
				dNetAmount = MSNum(Grid.get_TextMatrix(i, iColNetAmt))
				dTaxPayable = MSNum(Grid.get_TextMatrix(i, iColTotTax))

				' For example, a net of 5000 with total tax of 500 leaves 4500 for a single
				' deduction column.
				dRestAmt = dNetAmount - dTaxPayable
				' Rows where IsGPFApplicable returns False for the column 4 value get the
				' remainder as EPF instead of GPF.
				If IsGPFApplicable(CLng(Grid.get_TextMatrix(i, 4))) = False Then
					Grid.set_TextMatrix(i, iColEPF, FormatNum(dRestAmt, 2))
				Else
					Grid.set_TextMatrix(i, iColGPF, FormatNum(dRestAmt, 2))
				End If
				Call CalcCashAmt(i)
			End If
		Next
		Call CalculateColumnTotal()
	End Sub
	Private Sub CalcCashAmt(ByVal rr As Integer)
		Dim dCashAmount As Double

		' Both GPF and EPF are subtracted, so cash is the net amount left after all deductions in
		' either column.
		dCashAmount = MSNum(Grid.get_TextMatrix(rr, iColNetAmt)) - (MSNum(Grid.get_TextMatrix(rr, iColTotTax)) + MSNum(Grid.get_TextMatrix(rr, iColGPF)) + MSNum(Grid.get_TextMatrix(rr, iColEPF)))
		Grid.set_TextMatrix(rr, iColCash, FormatNum(dCashAmount, 2))
	End Sub
	Private Sub DistTaxPerAmt()
		Dim dTax, dEduAmt, dNetAmount As Double
		Dim dSrFrom, dSrTo As Integer
		Dim i As Integer
		If Trim(txtSrFrom.Text) = "" And Trim(txtSrTo.Text) = "" Then
			dSrFrom = 1
			dSrTo = 99999
		ElseIf Trim(txtSrFrom.Text) = "" Then
			dSrFrom = 1
			dSrTo = Val(txtSrTo.Text)
		ElseIf Trim(txtSrTo.Text) = "" Then
			dSrTo = 99999
			dSrFrom = Val(txtSrFrom.Text)
		Else
			dSrFrom = Val(txtSrFrom.Text)
			dSrTo = Val(txtSrTo.Text)
		End If
		For i = Grid.FixedRows To Grid.Rows - 2
			If (Val(Grid.get_TextMatrix(i, 9)) >= dSrFrom) And (Val(Grid.get_TextMatrix(i, 9)) <= dSrTo) Then
				dNetAmount = MSNum(Grid.get_TextMatrix(i, iColNetAmt))
				If rdbNetAmtPer.Checked = True Then
					' A flat rupee amount gives every selected row the same tax, whatever its net
					' amount.
					dTax = dNetAmount * Val(txtNetAmtPer.Text) / 100
				Else
					dTax = Val(txtNetAmtRs.Text)
				End If
				If chkRoundTen.Checked = True Then
					' This rounds up to the next multiple of ten, so 123 becomes 130.
					dTax = System.Math.Ceiling(dTax / 10) * 10
				End If
				If Trim(txtEduCess.Text) = "" Then
					dEduAmt = 0
				Else
					' Cess is a percentage of tax: 130 at 3 gives 3.9, which becomes 3 when
					' decimals are removed.
					dEduAmt = dTax * Val(txtEduCess.Text) / 100.0
					If chkRemDecVal.Checked = True Then dEduAmt = Int(dEduAmt)
				End If
				Grid.set_TextMatrix(i, iColTax, FormatNum(dTax, 2))
				Grid.set_TextMatrix(i, iColEduCess, FormatNum(dEduAmt, 2))
				Grid.set_TextMatrix(i, iColTotTax, FormatNum(dTax + dEduAmt, 2))

				Call CalcCashAmt(i)
			End If
		Next
		CalculateColumnTotal()

	End Sub
	Private Sub cmbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExit.Click
		Call ExitPoint()

	End Sub

	Private Sub ExitPoint()
		Me.Close()
	End Sub
#End Region
End Class
