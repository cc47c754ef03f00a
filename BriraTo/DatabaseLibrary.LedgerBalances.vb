' Computes money figures for ledgers and fee vouchers by running aggregate queries through OleDb
' against the fee-voucher, ledger, ledger-transaction and locker-transfer tables. Every function
' opens its own connection from ConString, runs one or more scalar queries, closes the connection
' and returns a plain value, so nothing is shared between calls except the module-level connection
' string and database setting. Query failures and empty results are caught and turned into 0, so
' callers always get a number back. The bank and cash balance functions combine several sums into
' one running total, and the income and expense totals come in overloads that filter by calendar
' month and year, by financial year code, or by financial year code and head.
Option Strict Off
Option Explicit On 
Imports ADODB
Partial Module DatabaseLibrary
	
	'Given  FeeDetail by  FeeHead Functions (FHVal)
	Public Function GetFeeHeadValue(ByVal VoucherType As Byte, ByVal VNo As Long, ByVal FH_Code As String) As Double
		' The connection is declared As Object, so Open, Close and ConnectionString are late-bound
		' calls, which Option Strict Off allows.
		Dim ConForFeeHeadVal As Object = New OleDb.OleDbConnection
		ConForFeeHeadVal.ConnectionString = ConString
		ConForFeeHeadVal.Open()
		Dim FHV As Double
		Dim SelCommand As OleDb.OleDbCommand
		Dim ER As Exception
		' OleDb binds ? placeholders by position, not by name, so the three Parameters.Add calls
		' must stay in the same order as V_Type, V_No and FH_Code in the text.
		SelCommand = New OleDb.OleDbCommand("Select Amt_Deposited From P_FeeVoucherDetails Where V_Type=? And V_No=? And FH_Code=?", ConForFeeHeadVal)
		SelCommand.Parameters.Add(New OleDb.OleDbParameter("@V_Type", VoucherType))
		SelCommand.Parameters.Add(New OleDb.OleDbParameter("@V_No", VNo))
		SelCommand.Parameters.Add(New OleDb.OleDbParameter("@FH_Code", FH_Code))
		Try
			' ExecuteScalar returns the first column of the first matching row. If no row matches
			' it returns Nothing, which converts to 0. A null Amt_Deposited comes back as DBNull,
			' and converting that to Double throws, which the Catch handles.
			FHV = SelCommand.ExecuteScalar
		Catch ER
			' Any exception, including a bad query or a conversion failure, yields 0. A missing
			' amount and a true zero therefore look the same to the caller.
			FHV = 0
		End Try
		ConForFeeHeadVal.Close()
		GetFeeHeadValue = FHV
	End Function
	
	'Ledger
	
	
	Public Function GetDateOfOpeningBal(ByVal LedgerID As String) As Date
		' Returns the BalAsOn date of the first matching ledger row. If LedgerID matches no row,
		' DtOfBal is never assigned and the Date default value (midnight, 1 January of year 1) is
		' returned.
		Dim ConToGetOpenBalDate As Object = New OleDb.OleDbConnection
		ConToGetOpenBalDate.ConnectionString = ConString
		ConToGetOpenBalDate.Open()
		Dim SelCommand As OleDb.OleDbCommand
		Dim dr As OleDb.OleDbDataReader
		Dim DtOfBal As Date
		SelCommand = New OleDb.OleDbCommand("Select BalAsOn From P_Ledgers Where LedgerID=?", ConToGetOpenBalDate)
		' The ID is trimmed before binding, so stray spaces from the caller are dropped. The
		' stored LedgerID must still match exactly.
		SelCommand.Parameters.Add(New OleDb.OleDbParameter("@LedgerID", Trim(LedgerID)))
		dr = SelCommand.ExecuteReader
		Try
			If dr.Read Then
				' GetDateTime throws if BalAsOn is null, and there is no Catch here, so that error
				' reaches the caller.
				DtOfBal = dr.GetDateTime(0)
			End If
		Finally
			' The reader is closed before its connection in the Finally, so both are released even
			' when GetDateTime throws.
			dr.Close()
			ConToGetOpenBalDate.close()
		End Try
		dr = Nothing
		GetDateOfOpeningBal = DtOfBal
	End Function
	'To get Ballance
	Public Function GetBallanceInBankAsOnOfLedger(ByVal LedgerID As String, ByVal dtDate As Date) As Double
		' Bank balance as on dtDate is opening bank balance + bank IN − bank OUT + locker
		' transfers of type 'LB' − locker transfers of type 'BL'. All five queries run one after
		' another on a single open connection.
		Dim ConToGetBallance As Object = New OleDb.OleDbConnection
		ConToGetBallance.ConnectionString = ConString
		ConToGetBallance.Open()
		Dim SelCommand As OleDb.OleDbCommand
		
		Dim dblOpenBallInBank As Double
		Dim dblTotaInBank As Double
		Dim dblTotaOUTBank As Double
		Dim dblTotaFromLocker As Double
		Dim dblTotaToLocker As Double
		Dim dblTotaAfterLocker As Double
		
		Dim ER As Exception
		SelCommand = New OleDb.OleDbCommand("Select OpeningBalBank From P_Ledgers Where LedgerID=?", ConToGetBallance)
		SelCommand.Parameters.Add(New OleDb.OleDbParameter("@LedgerID", Trim(LedgerID)))
		Try
			' The opening bank balance is read without any date filter. Transactions are then
			' counted from any date up to dtDate, with no lower bound such as BalAsOn.
			dblOpenBallInBank = SelCommand.ExecuteScalar
		Catch ER
			dblOpenBallInBank = 0
		End Try
		SelCommand = Nothing
		
		' The cut-off date is spliced into the SQL as a literal built by MakeDateConstForDisp for
		' G__DATABASE_ENV, while LedgerID stays a bound parameter. The <= makes transactions dated
		' on dtDate count. Sum over no rows gives DBNull, which ends in the Catch as 0.
		SelCommand = New OleDb.OleDbCommand("Select Sum(AmountBank) From P_LedgerTransaction Where LedgerID=? And TransType='IN' And TransDate <=" & MakeDateConstForDisp(dtDate, G__DATABASE_ENV) & "", ConToGetBallance)
		SelCommand.Parameters.Add(New OleDb.OleDbParameter("@LedgerID", Trim(LedgerID)))
		Try
			dblTotaInBank = SelCommand.ExecuteScalar
		Catch ER
			dblTotaInBank = 0
		End Try
		SelCommand = Nothing
		
		SelCommand = New OleDb.OleDbCommand("Select Sum(AmountBank) From P_LedgerTransaction Where LedgerID=? And TransType='OUT' And TransDate <=" & MakeDateConstForDisp(dtDate, G__DATABASE_ENV) & "", ConToGetBallance)
		SelCommand.Parameters.Add(New OleDb.OleDbParameter("@LedgerID", Trim(LedgerID)))
		Try
			dblTotaOUTBank = SelCommand.ExecuteScalar
		Catch ER
			dblTotaOUTBank = 0
		End Try
		SelCommand = Nothing
		
		' At this point the running total holds only ledger movements. The locker transfers are
		' applied in the next two steps.
		dblTotaAfterLocker = dblOpenBallInBank + (dblTotaInBank - dblTotaOUTBank)
		
		SelCommand = New OleDb.OleDbCommand("Select Sum(TransAmt) From P_TransferLockerToLedger Where LedgerID=? And TransType='LB' And TransDate <=" & MakeDateConstForDisp(dtDate, G__DATABASE_ENV) & "", ConToGetBallance)
		SelCommand.Parameters.Add(New OleDb.OleDbParameter("@LedgerID", Trim(LedgerID)))
		Try
			dblTotaFromLocker = SelCommand.ExecuteScalar
		Catch ER
			dblTotaFromLocker = 0
		End Try
		SelCommand = Nothing
		' 'LB' transfers raise the bank balance. The cash function below subtracts the same 'LB'
		' sum, so the two balances move in opposite directions.
		dblTotaAfterLocker = dblTotaAfterLocker + dblTotaFromLocker
		
		SelCommand = New OleDb.OleDbCommand("Select Sum(TransAmt) From P_TransferLockerToLedger Where LedgerID=? And TransType='BL' And TransDate <=" & MakeDateConstForDisp(dtDate, G__DATABASE_ENV) & "", ConToGetBallance)
		SelCommand.Parameters.Add(New OleDb.OleDbParameter("@LedgerID", Trim(LedgerID)))
		Try
			dblTotaToLocker = SelCommand.ExecuteScalar
		Catch ER
			dblTotaToLocker = 0
		End Try
		SelCommand = Nothing
		
		' Worked example: opening 1000, IN 500, OUT 200, LB 300, BL 100 gives 1000 + (500 − 200) =
		' 1300, then 1300 + 300 = 1600, then 1600 − 100 = 1500.
		dblTotaAfterLocker = dblTotaAfterLocker - dblTotaToLocker
		
		ConToGetBallance.Close()
		GetBallanceInBankAsOnOfLedger = dblTotaAfterLocker
	End Function
	''' <summary>
	''' Mirrors the bank calculation using OpeningBalCash and AmountCash, but the locker signs are
	''' reversed: cash = opening + IN − OUT − LB + BL. The LB and BL sums come from the same
	''' TransAmt column that the bank function uses.
	''' </summary>
	Public Function GetBallanceInCashAsOnOfLedger(ByVal LedgerID As String, ByVal dtDate As Date) As Double
		Dim ConToGetBallance As Object = New OleDb.OleDbConnection
		ConToGetBallance.ConnectionString = ConString
		ConToGetBallance.Open()
		Dim SelCommand As OleDb.OleDbCommand
		
		Dim dblOpenBallInCash As Double
		Dim dblTotaInCash As Double
		Dim dblTotaOUTCash As Double
		Dim dblTotaFromLocker As Double
		Dim dblTotaToLocker As Double
		Dim dblTotaAfterLocker As Double
		
		Dim ER As Exception
		SelCommand = New OleDb.OleDbCommand("Select OpeningBalCash From P_Ledgers Where LedgerID=?", ConToGetBallance)
		SelCommand.Parameters.Add(New OleDb.OleDbParameter("@LedgerID", Trim(LedgerID)))
		Try
			dblOpenBallInCash = SelCommand.ExecuteScalar
		Catch ER
			dblOpenBallInCash = 0
		End Try
		SelCommand = Nothing
		
		SelCommand = New OleDb.OleDbCommand("Select Sum(AmountCash) From P_LedgerTransaction Where LedgerID=? And TransType='IN' And TransDate <=" & MakeDateConstForDisp(dtDate, G__DATABASE_ENV) & "", ConToGetBallance)
		SelCommand.Parameters.Add(New OleDb.OleDbParameter("@LedgerID", Trim(LedgerID)))
		Try
			dblTotaInCash = SelCommand.ExecuteScalar
		Catch ER
			dblTotaInCash = 0
		End Try
		SelCommand = Nothing
		
		SelCommand = New OleDb.OleDbCommand("Select Sum(AmountCash) From P_LedgerTransaction Where LedgerID=? And TransType='OUT' And TransDate <=" & MakeDateConstForDisp(dtDate, G__DATABASE_ENV) & "", ConToGetBallance)
		SelCommand.Parameters.Add(New OleDb.OleDbParameter("@LedgerID", Trim(LedgerID)))
		Try
			dblTotaOUTCash = SelCommand.ExecuteScalar
		Catch ER
			dblTotaOUTCash = 0
		End Try
		SelCommand = Nothing
		
		' Only the amount column differs from the bank version here. Both IN and OUT are limited
		' to TransDate on or before dtDate.
		dblTotaAfterLocker = dblOpenBallInCash + (dblTotaInCash - dblTotaOUTCash)
		
		SelCommand = New OleDb.OleDbCommand("Select Sum(TransAmt) From P_TransferLockerToLedger Where LedgerID=? And TransType='LB' And TransDate <=" & MakeDateConstForDisp(dtDate, G__DATABASE_ENV) & "", ConToGetBallance)
		SelCommand.Parameters.Add(New OleDb.OleDbParameter("@LedgerID", Trim(LedgerID)))
		Try
			dblTotaFromLocker = SelCommand.ExecuteScalar
		Catch ER
			dblTotaFromLocker = 0
		End Try
		SelCommand = Nothing
		' Subtracting the 'LB' sum here is the opposite of the addition in the bank function.
		' Changing one sign without the other breaks the match between cash and bank.
		dblTotaAfterLocker = dblTotaAfterLocker - dblTotaFromLocker
		
		SelCommand = New OleDb.OleDbCommand("Select Sum(TransAmt) From P_TransferLockerToLedger Where LedgerID=? And TransType='BL' And TransDate <=" & MakeDateConstForDisp(dtDate, G__DATABASE_ENV) & "", ConToGetBallance)
		SelCommand.Parameters.Add(New OleDb.OleDbParameter("@LedgerID", Trim(LedgerID)))
		Try
			dblTotaToLocker = SelCommand.ExecuteScalar
		Catch ER
			dblTotaToLocker = 0
		End Try
		SelCommand = Nothing
		
		' Worked example: opening 800, IN 200, OUT 100, LB 300, BL 50 gives 900, then 900 − 300 =
		' 600, then 600 + 50 = 650.
		dblTotaAfterLocker = dblTotaAfterLocker + dblTotaToLocker
		
		ConToGetBallance.Close()
		GetBallanceInCashAsOnOfLedger = dblTotaAfterLocker
	End Function
	
	''' <summary>
	''' Month and year overload: sums cash IN amounts whose TransDate falls in the given calendar
	''' month and year. There is no check that nMonth is between 1 and 12, so an out-of-range month
	''' matches no rows and the result is 0.
	''' </summary>
	Public Function GetTotalIncomeInCash(ByVal LedgerID As String, ByVal nMonth As Integer, ByVal nYear As Integer) As Double
		Dim ConToGetValue As Object = New OleDb.OleDbConnection
		ConToGetValue.ConnectionString = ConString
		ConToGetValue.Open()
		Dim SelCommand As OleDb.OleDbCommand
		Dim dblTotal As Double
		Dim ER As Exception
		' nMonth and nYear are Integers concatenated into the text, so only LedgerID is a bound
		' parameter. Month() and Year() are evaluated by the database on each row.
		SelCommand = New OleDb.OleDbCommand("Select Sum(AmountCash) From P_LedgerTransaction Where LedgerID=? And TransType='IN' And Month(TransDate)=" & nMonth & " And Year(TransDate)=" & nYear, ConToGetValue)
		SelCommand.Parameters.Add(New OleDb.OleDbParameter("@LedgerID", Trim(LedgerID)))
		Try
			dblTotal = SelCommand.ExecuteScalar
		Catch ER
			dblTotal = 0
		End Try
		ConToGetValue.Close()
		GetTotalIncomeInCash = dblTotal
	End Function
	''' <summary>
	''' Same filter as the month and year cash income function, but sums AmountBank instead.
	''' </summary>
	Public Function GetTotalIncomeInBank(ByVal LedgerID As String, ByVal nMonth As Integer, ByVal nYear As Integer) As Double
		Dim ConToGetValue As Object = New OleDb.OleDbConnection
		ConToGetValue.ConnectionString = ConString
		ConToGetValue.Open()
		Dim SelCommand As OleDb.OleDbCommand
		Dim dblTotal As Double
		Dim ER As Exception
		SelCommand = New OleDb.OleDbCommand("Select Sum(AmountBank) From P_LedgerTransaction Where LedgerID=? And TransType='IN' And Month(TransDate)=" & nMonth & " And Year(TransDate)=" & nYear, ConToGetValue)
		SelCommand.Parameters.Add(New OleDb.OleDbParameter("@LedgerID", Trim(LedgerID)))
		Try
			dblTotal = SelCommand.ExecuteScalar
		Catch ER
			dblTotal = 0
		End Try
		ConToGetValue.Close()
		GetTotalIncomeInBank = dblTotal
	End Function
	
	''' <summary>
	''' Same month and year filter with TransType 'OUT', summing AmountCash. A month with no rows
	''' returns 0 through the DBNull Catch.
	''' </summary>
	Public Function GetTotalExpenseInCash(ByVal LedgerID As String, ByVal nMonth As Integer, ByVal nYear As Integer) As Double
		Dim ConToGetValue As Object = New OleDb.OleDbConnection
		ConToGetValue.ConnectionString = ConString
		ConToGetValue.Open()
		Dim SelCommand As OleDb.OleDbCommand
		Dim dblTotal As Double
		Dim ER As Exception
		SelCommand = New OleDb.OleDbCommand("Select Sum(AmountCash) From P_LedgerTransaction Where LedgerID=? And TransType='OUT' And Month(TransDate)=" & nMonth & " And Year(TransDate)=" & nYear, ConToGetValue)
		SelCommand.Parameters.Add(New OleDb.OleDbParameter("@LedgerID", Trim(LedgerID)))
		Try
			dblTotal = SelCommand.ExecuteScalar
		Catch ER
			dblTotal = 0
		End Try
		ConToGetValue.Close()
		GetTotalExpenseInCash = dblTotal
	End Function
	''' <summary>
	''' Bank counterpart of the monthly cash expense total.
	''' </summary>
	Public Function GetTotalExpenseInBank(ByVal LedgerID As String, ByVal nMonth As Integer, ByVal nYear As Integer) As Double
		Dim ConToGetValue As Object = New OleDb.OleDbConnection
		ConToGetValue.ConnectionString = ConString
		ConToGetValue.Open()
		Dim SelCommand As OleDb.OleDbCommand
		Dim dblTotal As Double
		Dim ER As Exception
		SelCommand = New OleDb.OleDbCommand("Select Sum(AmountBank) From P_LedgerTransaction Where LedgerID=? And TransType='OUT' And Month(TransDate)=" & nMonth & " And Year(TransDate)=" & nYear, ConToGetValue)
		SelCommand.Parameters.Add(New OleDb.OleDbParameter("@LedgerID", Trim(LedgerID)))
		Try
			dblTotal = SelCommand.ExecuteScalar
		Catch ER
			dblTotal = 0
		End Try
		ConToGetValue.Close()
		GetTotalExpenseInBank = dblTotal
	End Function
	
	''' <summary>
	''' Financial-year overload: filters on the FinYearCode column stored with each transaction
	''' rather than on TransDate, so a row counts for whatever year code it was saved with.
	''' </summary>
	Public Function GetTotalIncomeInCash(ByVal LedgerID As String, ByVal FinYearCode As Integer) As Double
		Dim ConToGetValue As Object = New OleDb.OleDbConnection
		ConToGetValue.ConnectionString = ConString
		ConToGetValue.Open()
		Dim SelCommand As OleDb.OleDbCommand
		Dim dblTotal As Double
		Dim ER As Exception
		SelCommand = New OleDb.OleDbCommand("Select Sum(AmountCash) From P_LedgerTransaction Where LedgerID=? And TransType='IN' And FinYearCode =" & FinYearCode, ConToGetValue)
		SelCommand.Parameters.Add(New OleDb.OleDbParameter("@LedgerID", Trim(LedgerID)))
		Try
			dblTotal = SelCommand.ExecuteScalar
		Catch ER
			dblTotal = 0
		End Try
		ConToGetValue.Close()
		GetTotalIncomeInCash = dblTotal
	End Function
	''' <summary>
	''' Bank income for a financial year code. Same pattern as the cash version, with AmountBank.
	''' </summary>
	Public Function GetTotalIncomeInBank(ByVal LedgerID As String, ByVal FinYearCode As Integer) As Double
		Dim ConToGetValue As Object = New OleDb.OleDbConnection
		ConToGetValue.ConnectionString = ConString
		ConToGetValue.Open()
		Dim SelCommand As OleDb.OleDbCommand
		Dim dblTotal As Double
		Dim ER As Exception
		SelCommand = New OleDb.OleDbCommand("Select Sum(AmountBank) From P_LedgerTransaction Where LedgerID=? And TransType='IN' And FinYearCode =" & FinYearCode, ConToGetValue)
		SelCommand.Parameters.Add(New OleDb.OleDbParameter("@LedgerID", Trim(LedgerID)))
		Try
			dblTotal = SelCommand.ExecuteScalar
		Catch ER
			dblTotal = 0
		End Try
		ConToGetValue.Close()
		GetTotalIncomeInBank = dblTotal
	End Function
	
	''' <summary>
	''' Cash expense ('OUT') for a financial year code.
	''' </summary>
	Public Function GetTotalExpenseInCash(ByVal LedgerID As String, ByVal FinYearCode As Integer) As Double
		Dim ConToGetValue As Object = New OleDb.OleDbConnection
		ConToGetValue.ConnectionString = ConString
		ConToGetValue.Open()
		Dim SelCommand As OleDb.OleDbCommand
		Dim dblTotal As Double
		Dim ER As Exception
		SelCommand = New OleDb.OleDbCommand("Select Sum(AmountCash) From P_LedgerTransaction Where LedgerID=? And TransType='OUT' And FinYearCode =" & FinYearCode, ConToGetValue)
		SelCommand.Parameters.Add(New OleDb.OleDbParameter("@LedgerID", Trim(LedgerID)))
		Try
			dblTotal = SelCommand.ExecuteScalar
		Catch ER
			dblTotal = 0
		End Try
		ConToGetValue.Close()
		GetTotalExpenseInCash = dblTotal
	End Function
	''' <summary>
	''' Bank expense ('OUT') for a financial year code.
	''' </summary>
	Public Function GetTotalExpenseInBank(ByVal LedgerID As String, ByVal FinYearCode As Integer) As Double
		Dim ConToGetValue As Object = New OleDb.OleDbConnection
		ConToGetValue.ConnectionString = ConString
		ConToGetValue.Open()
		Dim SelCommand As OleDb.OleDbCommand
		Dim dblTotal As Double
		Dim ER As Exception
		SelCommand = New OleDb.OleDbCommand("Select Sum(AmountBank) From P_LedgerTransaction Where LedgerID=? And TransType='OUT' And FinYearCode =" & FinYearCode, ConToGetValue)
		SelCommand.Parameters.Add(New OleDb.OleDbParameter("@LedgerID", Trim(LedgerID)))
		Try
			dblTotal = SelCommand.ExecuteScalar
		Catch ER
			dblTotal = 0
		End Try
		ConToGetValue.Close()
		GetTotalExpenseInBank = dblTotal
	End Function
	
	''' <summary>
	''' Narrows the financial-year cash income to a single Head_ID. TransHead is trimmed the same
	''' way as LedgerID before binding.
	''' </summary>
	Public Function GetTotalIncomeInCash(ByVal LedgerID As String, ByVal FinYearCode As Integer, ByVal TransHead As String) As Double
		Dim ConToGetValue As Object = New OleDb.OleDbConnection
		ConToGetValue.ConnectionString = ConString
		ConToGetValue.Open()
		Dim SelCommand As OleDb.OleDbCommand
		Dim dblTotal As Double
		Dim ER As Exception
		' FinYearCode is spliced between the two placeholders. Positional binding still works
		' because only the ? marks count, and LedgerID must be added before Head_ID.
		SelCommand = New OleDb.OleDbCommand("Select Sum(AmountCash) From P_LedgerTransaction Where LedgerID=? And TransType='IN' And FinYearCode =" & FinYearCode & " And Head_ID=?", ConToGetValue)
		SelCommand.Parameters.Add(New OleDb.OleDbParameter("@LedgerID", Trim(LedgerID)))
		SelCommand.Parameters.Add(New OleDb.OleDbParameter("@Head_ID", Trim(TransHead)))
		Try
			dblTotal = SelCommand.ExecuteScalar
		Catch ER
			dblTotal = 0
		End Try
		ConToGetValue.Close()
		GetTotalIncomeInCash = dblTotal
	End Function
	
End Module
