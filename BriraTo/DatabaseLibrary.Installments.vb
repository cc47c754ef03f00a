' Provides installment and fee lookups plus balance calculations for the DatabaseLibrary module.
' Most functions open their own OleDb connection from ConString, run one query and close it. Many
' return an empty string or zero when the scalar conversion throws. Balance work builds upward:
' GetBallanceAmount combines charge, concession and paid figures per fee head.
' GetRemainingAmountOnInstallment sums the positive balances over the fee heads set up for the
' student's course. FindDueInstallmentOfStudent steps down through installments using that total.
' A session code of 0 means the shared current session G__CUR_SESSIONCODE.
Option Strict Off
Option Explicit On
Imports ADODB
Imports System.Data.OleDb
Partial Module DatabaseLibrary
#Region "Code to Description"
    ''' <summary>
    ''' Returns FH_Type for a trimmed fee head code. With Option Strict Off the scalar converts
    ''' implicitly: no row gives Nothing, while a DBNull value fails the String conversion and the
    ''' Catch returns an empty string.
    ''' </summary>
    Public Function GetFH_TypeToFH_Code(ByVal FHCode As String) As String
        Dim CN As New OleDb.OleDbConnection
        CN.ConnectionString = ConString
        ' Open sits outside the Try, so a connection failure reaches the caller rather than
        ' becoming an empty result.
        CN.open()

        Dim CM As New OleDbCommand("Select FH_Type From P_FeeHeads Where FH_Code=?", CN)
        CM.Parameters.Add(New OleDbParameter("@FH_Code", Trim(FHCode)))
        Try
            GetFH_TypeToFH_Code = CM.ExecuteScalar
        Catch ex As Exception
            GetFH_TypeToFH_Code = ""
        End Try
        CN.Close()
    End Function
    ''' <summary>
    ''' Finds the installment number whose description matches, within one session, voucher type,
    ''' course and part. No matching row converts Nothing to 0. A value that cannot fit in a Byte
    ''' throws and is also returned as 0.
    ''' </summary>
    Public Function GetInstallmentNoToDesc(ByVal SessionCode As Byte, ByVal V_Type As Byte, ByVal CourseCode As String, ByVal Part_Seq_No As Byte, ByVal Installment_Desc As String) As Byte
        Dim CN As New OleDb.OleDbConnection
        CN.ConnectionString = ConString
        CN.Open()

        Dim CM As New OleDbCommand("Select Installment_No From P_Installment Where SessionCode=" & SessionCode & " And V_Type=" & V_Type & " And CourseCode=? And Part_Seq_No=" & Part_Seq_No & " And Inst_Description=?", CN)
        ' OleDb binds ? placeholders by position, not by name, so these two Add calls must stay in
        ' the same order as CourseCode and Inst_Description in the SQL.
        CM.Parameters.Add(New OleDbParameter("@CourseCode", CourseCode))
        CM.Parameters.Add(New OleDbParameter("@Inst_Description", Installment_Desc))
        Try
            GetInstallmentNoToDesc = CM.ExecuteScalar
        Catch ex As Exception
            GetInstallmentNoToDesc = 0
        End Try
        CN.close()
    End Function
    ''' <summary>
    ''' Inverse of GetInstallmentNoToDesc: the same filter but keyed on Installment_No, returning
    ''' Inst_Description or an empty string on a conversion error.
    ''' </summary>
    Public Function GetInstallmentDescToNo(ByVal SessionCode As Byte, ByVal V_Type As Byte, ByVal CourseCode As String, ByVal Part_Seq_No As Byte, ByVal Installment_No As Byte) As String
        Dim CN As New OleDb.OleDbConnection
        CN.ConnectionString = ConString
        CN.Open()

        Dim CM As New OleDbCommand("Select Inst_Description From P_Installment Where SessionCode=" & SessionCode & " And V_Type=" & V_Type & " And CourseCode=? And Part_Seq_No=" & Part_Seq_No & " And Installment_No=" & Installment_No & " ", CN)
        CM.Parameters.Add(New OleDbParameter("@CourseCode", CourseCode))
        Try
            GetInstallmentDescToNo = CM.ExecuteScalar
        Catch ex As Exception
            GetInstallmentDescToNo = ""
        End Try
        CN.Close()
    End Function
    ''' <summary>
    ''' Argument order here is session, course, part, voucher type, unlike the neighbouring lookups,
    ''' so callers must match it. Max over no rows still returns one NULL row, which the IsDBNull
    ''' check turns into 0.
    ''' </summary>
    Public Function GetLastInstallmentNo(ByVal byteSessionCode As Byte, ByVal strCourseCode As String, ByVal bytePartSeqNo As Byte, ByVal byteV_TYPE As Byte) As Byte
        Dim CN As New OleDb.OleDbConnection
        CN.ConnectionString = ConString
        CN.Open()

        Dim CM As New OleDbCommand("Select Max(Installment_No) From P_Installment Where SessionCode=" & byteSessionCode & " And V_Type=" & byteV_TYPE & " And CourseCode=? And Part_Seq_No=" & bytePartSeqNo & " ", CN)
        CM.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strCourseCode)))

        Dim DR As OleDbDataReader = CM.ExecuteReader
        Dim bytInstallmentNo As Byte = 0
        If DR.Read Then
            If DR.IsDBNull(0) Then
                bytInstallmentNo = 0
            Else
                ' GetByte needs the column's provider type to be a byte. Any other type throws
                ' here, outside any Try.
                bytInstallmentNo = DR.GetByte(0)
            End If
        End If
        CN.Close()
        Return bytInstallmentNo
    End Function
#End Region
    ''' <summary>
    ''' Balance for one fee head over an installment range: charges minus concession minus paid. For
    ''' example, 1500 charged, 200 conceded and 1000 paid gives 300. The result passes through
    ''' FormatNumber's two-decimal string and is converted back to Double implicitly.
    ''' </summary>
    Public Function GetBallanceAmount(ByVal RegistrationNo As Long, ByVal Part_Seq_No As Byte, ByVal Installment_NoFrom As Byte, ByVal Installment_NoTo As Byte, ByVal V_TypeCode As Byte, ByVal FH_Code As String, Optional ByVal byteSessionCode As Byte = 0) As Double
        Dim intSessionCode As Byte
        If byteSessionCode = 0 Then
            intSessionCode = G__CUR_SESSIONCODE
        Else
            intSessionCode = byteSessionCode
        End If
        Dim dblCharges, dblPaidAmount, dblConcession, dblBallance As Double
        dblCharges = GetChargeableAmount(RegistrationNo, Part_Seq_No, V_TypeCode, Installment_NoFrom, Installment_NoTo, FH_Code, intSessionCode)
        dblConcession = GetConcessionAmount(RegistrationNo, Part_Seq_No, V_TypeCode, Installment_NoFrom, Installment_NoTo, FH_Code, intSessionCode)
        ' GetPaidAmountOnFH takes the installment range before V_TypeCode, while the two calls
        ' above take V_TypeCode first, so reordering these arguments needs care.
        dblPaidAmount = GetPaidAmountOnFH(RegistrationNo, Part_Seq_No, Installment_NoFrom, Installment_NoTo, V_TypeCode, FH_Code, intSessionCode)

        dblBallance = dblCharges - dblConcession - dblPaidAmount
        GetBallanceAmount = FormatNumber(dblBallance, 2)
    End Function
    ''' <summary>
    ''' True when any Flag 'O' voucher for this part and voucher type has a from–to range covering
    ''' the installment. For example, a voucher from 2 to 4 marks 2, 3 and 4 as paid. Only the
    ''' voucher's existence is tested, not its amounts.
    ''' </summary>
    Public Function IsPaidInstallment(ByVal RegistrationNo As Long, ByVal Part_Seq_No As Byte, ByVal Installment_No As Byte, ByVal V_TypeCode As Byte, Optional ByVal SessionCode As Byte = 0) As Boolean
        Dim CN As New OleDb.OleDbConnection
        CN.ConnectionString = ConString
        CN.Open()

        Dim intSessionCode As Byte
        If SessionCode = 0 Then
            intSessionCode = G__CUR_SESSIONCODE
        Else
            intSessionCode = SessionCode
        End If

        Dim CM As New OleDbCommand("Select Installment_no,Installment_noTo From P_FeeVoucher Where Registration_No=" & RegistrationNo & " And Part_Seq_No=" & Part_Seq_No & " And Installment_No <=" & Installment_No & " And Installment_noTo >=" & Installment_No & " And V_Type=" & V_TypeCode & " And Flag='O' And SessionCode=" & intSessionCode, CN)
        Dim DR As OleDbDataReader = CM.ExecuteReader

        If DR.Read Then
            IsPaidInstallment = True
        Else
            IsPaidInstallment = False
        End If
        CN.Close()
    End Function
    ''' <summary>
    ''' True when the student has any voucher in the session, whatever its Flag, part or voucher
    ''' type. The parameter is not optional, yet 0 still maps to the current session.
    ''' </summary>
    Public Function IsPaidAnyAmtStudent(ByVal RegistrationNo As Long, ByVal SessionCode As Byte) As Boolean
        Dim CN As New OleDb.OleDbConnection
        CN.ConnectionString = ConString
        CN.Open()

        Dim intSessionCode As Byte
        If SessionCode = 0 Then
            intSessionCode = G__CUR_SESSIONCODE
        Else
            intSessionCode = SessionCode
        End If

        Dim CM As New OleDbCommand("Select Installment_no From P_FeeVoucher Where Registration_No=" & RegistrationNo & " And SessionCode=" & intSessionCode, CN)
        Dim DR As OleDbDataReader = CM.ExecuteReader

        If DR.Read Then
            IsPaidAnyAmtStudent = True
        Else
            IsPaidAnyAmtStudent = False
        End If
        CN.Close()
    End Function
    ''' <summary>
    ''' Adds up the positive balances of every distinct fee head defined in P_AmountInFH for the
    ''' student's course, part and voucher type, over the given installment range.
    ''' </summary>
    Public Function GetRemainingAmountOnInstallment(ByVal RegistrationNo As Long, ByVal Part_Seq_No As Byte, ByVal Installment_NoFrom As Byte, ByVal Installment_NoTo As Byte, ByVal V_TypeCode As Byte, Optional ByVal SessionCode As Byte = 0) As Double
        Dim intSessionCode As Byte
        If SessionCode = 0 Then
            intSessionCode = G__CUR_SESSIONCODE
        Else
            intSessionCode = SessionCode
        End If
        ' Uses the student's course code, not a caller-supplied one, so the fee heads always
        ' follow the course stored for the registration number.
        Dim CourseCode As String = GetCourseCodeOfStudent(RegistrationNo)

        Dim CN As New OleDb.OleDbConnection
        CN.ConnectionString = ConString
        CN.Open()
        Dim CM As New OleDbCommand("Select Distinct V_Type,FH_Code From P_AmountInFH Where SessionCode=" & intSessionCode & " And CourseCode=? And Part_Seq_No=" & Part_Seq_No & " And V_Type=" & V_TypeCode & " ", CN)
        CM.Parameters.Add(New OleDbParameter("@CourseCode", Trim(CourseCode)))
        Dim DR As OleDbDataReader = CM.ExecuteReader
        Dim dblBallance, dblTotalBallanceAmt As Double
        dblTotalBallanceAmt = 0

        While (DR.Read)
            dblBallance = GetBallanceAmount(RegistrationNo, Part_Seq_No, Installment_NoFrom, Installment_NoTo, DR.GetByte(0), DR.GetString(1), intSessionCode)
            ' Overpaid heads are skipped so a credit on one head cannot offset what is owed on
            ' another. For example, balances of 300 and -50 give 300, not 250.
            If dblBallance > 0 Then
                dblTotalBallanceAmt += dblBallance
            End If
        End While
        DR.Close()
        CN.Close()
        ' Only positive balances are added, so this branch returns 0 only when no head had a
        ' positive balance or none was found.
        If dblTotalBallanceAmt > 0 Then
            GetRemainingAmountOnInstallment = dblTotalBallanceAmt
        Else
            GetRemainingAmountOnInstallment = 0
        End If
    End Function
    ''' <summary>
    ''' Returns the highest installment, at or below the top one covered by Flag 'O' vouchers, that
    ''' still has money remaining. For example, with a maximum covered installment of 3, a zero
    ''' balance on 3 and 150 remaining on 2, the result is 2.
    ''' </summary>
    Public Function FindDueInstallmentOfStudent(ByVal RegistrationNo As Long, ByVal Part_Seq_No As Byte, ByVal V_TypeCode As Byte, Optional ByVal SessionCode As Byte = 0) As Byte
        Dim intSessionCode As Byte
        If SessionCode = 0 Then
            intSessionCode = G__CUR_SESSIONCODE
        Else
            intSessionCode = SessionCode
        End If
        Dim CN As New OledbConnection
        CN.ConnectionString = ConString
        CN.Open()
        Dim CM As New OleDbCommand("Select Max(Installment_NoTo) From P_FeeVoucher Where SessionCode=" & intSessionCode & " And V_Type=" & V_TypeCode & " And Registration_No=" & RegistrationNo & " And Part_Seq_No=" & Part_Seq_No & " And Flag='O'", CN)
        Dim DR As OleDbDataReader = CM.ExecuteReader()
        Dim intMaxPaidInstNo As Byte
        intMaxPaidInstNo = 0
        If DR.Read Then
            If DR.IsDBNull(0) Then
                intMaxPaidInstNo = 0
            Else
                intMaxPaidInstNo = DR.GetByte(0)
            End If
        End If
        ' Only the references are dropped. The connection stays open through the loop below and is
        ' closed after the result is assigned.
        CM = Nothing
        DR = Nothing

        Dim dblBallanceOfInstallmentNo As Double
        ' Starts at the highest installment covered by any voucher with Flag 'O' for this part and walks down to
        ' the first one that still owes money. The result is 0 when there is no such voucher or
        ' every covered installment is fully paid. The loop stops at 0, so the Byte never goes
        ' below zero.
        Do While intMaxPaidInstNo > 0
            ' Passing the same number as from and to checks one installment at a time, across all
            ' fee heads of the course.
            dblBallanceOfInstallmentNo = GetRemainingAmountOnInstallment(RegistrationNo, Part_Seq_No, intMaxPaidInstNo, intMaxPaidInstNo, V_TypeCode, intSessionCode)
            If dblBallanceOfInstallmentNo > 0 Then
                Exit Do
            End If
            intMaxPaidInstNo -= 1
        Loop
        FindDueInstallmentOfStudent = intMaxPaidInstNo
        CN.Close()
    End Function
    ''' <summary>
    ''' Finds the latest session, at or before the given one, that has P_FH_InVoucher settings for
    ''' the voucher type. With no such session Max yields NULL, the Byte conversion throws, and the
    ''' Catch returns 0.
    ''' </summary>
    Public Function FindSessionOfLastSetingOfFeeReceipt(ByVal Session_Code As Byte, ByVal V_Type As Byte) As Byte
        Dim CN As New OleDb.OleDbConnection
        CN.ConnectionString = ConString
        CN.Open()

        Dim CM As New OleDbCommand("Select Max(SessionCode) From P_FH_InVoucher Where SessionCode<=" & Session_Code & " And V_Type=" & V_Type & "", CN)
        Try
            FindSessionOfLastSetingOfFeeReceipt = CM.ExecuteScalar
            CM = Nothing
        Catch ex As Exception
            FindSessionOfLastSetingOfFeeReceipt = 0
        End Try
        CN.Close()
    End Function

    ''' <summary>
    ''' Returns the student's TransportPoint for the session. No row gives Nothing, and a conversion
    ''' error gives an empty string.
    ''' </summary>
    Public Function GetTransportPointOfStudent(ByVal RegNo As Long, ByVal SessionCode As Byte) As String
        Dim CN As New OleDb.OleDbConnection
        CN.ConnectionString = ConString
        CN.Open()

        Dim CM As New OleDbCommand("Select TransportPoint From P_TransportAllowance Where Registration_No=" & RegNo & " And SessionCode=" & SessionCode & " ", CN)

        Try
            GetTransportPointOfStudent = CM.ExecuteScalar
        Catch ex As Exception
            GetTransportPointOfStudent = ""
        End Try
        CN.Close()
    End Function
    ''' <summary>
    ''' Same lookup as GetTransportPointOfStudent, but returns Transport_ID as text.
    ''' </summary>
    Public Function GetTransportIDOfStudent(ByVal RegNo As Long, ByVal SessionCode As Byte) As String
        Dim CN As New OleDb.OleDbConnection
        CN.ConnectionString = ConString
        CN.Open()

        Dim CM As New OleDbCommand("Select Transport_ID From P_TransportAllowance Where Registration_No=" & RegNo & " And SessionCode=" & SessionCode & " ", CN)

        Try
            GetTransportIDOfStudent = CM.ExecuteScalar
        Catch ex As Exception
            GetTransportIDOfStudent = ""
        End Try
        CN.Close()
    End Function

    ''' <summary>
    ''' Returns the Charges for a trimmed transport point name, or 0 when the value cannot convert
    ''' to Double.
    ''' </summary>
    Public Function GetTransportCharge(ByVal TransportPoint As String) As Double
        Dim CN As New OleDb.OleDbConnection
        CN.ConnectionString = ConString
        CN.Open()

        Dim CM As New OleDbCommand("Select Charges From P_TransportPoints Where TransportPoint=? ", CN)
        CM.Parameters.Add(New OleDbParameter("@TransportPoint", Trim(TransportPoint)))
        Try
            GetTransportCharge = CM.ExecuteScalar
        Catch ex As Exception
            GetTransportCharge = 0
        End Try
        CN.Close()
    End Function

#Region "Code to Description"
    ''' <summary>
    ''' Returns a ledger's description for a trimmed ledger ID, or an empty string on a conversion
    ''' error.
    ''' </summary>
    Public Function GetLedgerDescToID(ByVal LedgerID As String) As String
        Dim CN As New OleDb.OleDbConnection
        CN.ConnectionString = ConString
        CN.Open()

        Dim CM As New OleDbCommand("Select LedgerDesc From P_Ledgers Where LedgerID=?", CN)
        CM.Parameters.Add(New OleDbParameter("@LedgerID", Trim(LedgerID)))

        Try
            GetLedgerDescToID = CM.ExecuteScalar
        Catch ex As Exception
            GetLedgerDescToID = ""
        End Try
        CN.Close()
    End Function
    ''' <summary>
    ''' Reads BankAcNo for the ledger. Like the other lookups, it gives Nothing when no row matches.
    ''' </summary>
    Public Function GetLedgerAccountNo(ByVal LedgerID As String) As String
        Dim CN As New OleDb.OleDbConnection
        CN.ConnectionString = ConString
        CN.Open()

        Dim CM As New OleDbCommand("Select BankAcNo From P_Ledgers Where LedgerID=?", CN)
        CM.Parameters.Add(New OleDbParameter("@LedgerID", Trim(LedgerID)))

        Try
            GetLedgerAccountNo = CM.ExecuteScalar
        Catch ex As Exception
            GetLedgerAccountNo = ""
        End Try
        CN.Close()
    End Function
    ''' <summary>
    ''' Single-argument overload: reads TH_Desc from P_TransactionHeads for the trimmed head ID.
    ''' </summary>
    Public Function GetTH_DescToTH_ID(ByVal TransactionHeadID As String) As String
        Dim CN As New OleDb.OleDbConnection
        CN.ConnectionString = ConString
        CN.Open()

        Dim CM As New OleDbCommand("Select TH_Desc From P_TransactionHeads Where TH_ID=?", CN)
        CM.Parameters.Add(New OleDbParameter("@TH_ID", Trim(TransactionHeadID)))

        Try
            GetTH_DescToTH_ID = CM.ExecuteScalar
        Catch ex As Exception
            GetTH_DescToTH_ID = ""
        End Try
        CN.Close()
    End Function
    ''' <summary>
    ''' Two-argument overload: reads TH_Title from P_LedgerAutoDetails for a head paired with a
    ''' ledger. The parameters bind by position, TH_ID first, then LedgerID.
    ''' </summary>
    Public Function GetTH_DescToTH_ID(ByVal TransactionHeadID As String, ByVal LedgerID As String) As String
        Dim CN As New OleDb.OleDbConnection
        CN.ConnectionString = ConString
        CN.Open()

        Dim CM As New OleDbCommand("Select TH_Title From P_LedgerAutoDetails Where TH_ID=? And LedgerID=?", CN)
        CM.Parameters.Add(New OleDbParameter("@TH_ID", Trim(TransactionHeadID)))
        CM.Parameters.Add(New OleDbParameter("@LedgerID", Trim(LedgerID)))

        Try
            GetTH_DescToTH_ID = CM.ExecuteScalar
        Catch ex As Exception
            GetTH_DescToTH_ID = ""
        End Try
        CN.Close()
    End Function
#End Region
End Module
