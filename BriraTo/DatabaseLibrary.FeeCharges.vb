' Computes fee figures for a student from the database: fixed charges, additional charges and
' concessions over a range of installments, amounts already deposited, collections by head or
' receipt code between dates, and which session or part a student is in. Each query method opens
' its own OleDb connection from ConString, runs one command and then closes it. The totals build
' on one another. GetChargeableAmount adds GetFixedAmountForStudent and GetAdditionalAmount for
' each installment. GetAdditionalAmount and GetConcessionAmount call their Details sub once per
' installment, so each installment opens a new connection. When no session code is passed,
' G__CUR_SESSIONCODE is used, and several queries turn a failure or an empty sum into 0.
Option Strict Off
Option Explicit On 
Imports System.Data.OleDb

Partial Module DatabaseLibrary

#Region "Fee Libaray"

    ''' <summary>
    ''' Adds the fixed amount of each installment from Installment_NoFrom to Installment_NoTo
    ''' inclusive. For example, 2 to 4 adds installments 2, 3 and 4, and a From greater than To
    ''' returns 0.
    ''' </summary>
    Public Function GetFixedAmountOfStudent(ByVal RegistrationNo As Long, ByVal SessionCode As Byte, ByVal V_TypeCode As Byte, ByVal Installment_NoFrom As Byte, ByVal Installment_NoTo As Byte, ByVal FH_Code As String, Optional ByVal Catg As String = "") As Double
        Dim dblAmount As Double

        dblAmount = 0
        ' Installment_NoFrom is a ByVal copy, so stepping it does not change the caller's value.
        ' It is a Byte, so with Installment_NoTo at 255 the increment past 255 raises an overflow.
        Do While Installment_NoFrom <= Installment_NoTo
            dblAmount = dblAmount + GetFixedAmountForStudent(RegistrationNo, SessionCode, V_TypeCode, Installment_NoFrom, FH_Code, Catg)
            Installment_NoFrom = Installment_NoFrom + 1
        Loop
        Return dblAmount
    End Function

    ''' <summary>
    ''' Looks up one installment of one head in P_AdditionalCharges and returns the result through
    ''' the ByRef arguments. Only the first matching row is read, and when there is no row the
    ''' amount, the percent flag and the comments are all set to 0 or "". The connection is closed
    ''' in Finally, so it is closed even if the query fails.
    ''' </summary>
    Public Sub GetAdditionalChargeDetails(ByVal Registration_No As Long, ByVal PartSeqNo As Byte, ByVal V_Type As Byte, ByVal Installment_No As Byte, ByVal FH_Code As String, ByRef dblAmount As Double, ByRef byteIsInPer As Byte, ByRef strComments As String)

        Dim objOLEDBCommand As OleDb.OleDbCommand
        Dim objOLEDBReader As OleDb.OleDbDataReader
        ' The connection is declared As Object, so ConnectionString, open and Close are bound at
        ' run time, which Option Strict Off allows.
        Dim Connection As Object = New OleDBConnection

        Connection.ConnectionString = ConString
        Connection.open()
        Try
        ' The numeric keys are joined into the SQL text, while FH_Code goes in through the
        ' positional ? placeholder. OleDb matches parameters by order, not by the "@FH_Code" name.
        objOLEDBCommand = New OleDb.OleDbCommand("Select Amount,IsInPer,Comments From P_AdditionalCharges Where Registration_No=" & Registration_No & " And Part_Seq_No=" & PartSeqNo & " And V_Type=" & V_Type & " And Installment_No=" & Installment_No & " And FH_Code=? ", Connection)
        objOLEDBCommand.Parameters.Add(New OleDb.OleDbParameter("@FH_Code", Trim(FH_Code)))
        objOLEDBReader = objOLEDBCommand.ExecuteReader()

        If objOLEDBReader.Read() Then
            dblAmount = objOLEDBReader.GetDouble(0)
            byteIsInPer = objOLEDBReader.GetByte(1)
            ' Comments may be NULL in the table and is returned as "" in that case.
            strComments = If(objOLEDBReader.IsDBNull(2), "", objOLEDBReader.GetString(2))
        Else
            dblAmount = 0
            byteIsInPer = 0
            strComments = ""
        End If
        Finally
            Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Totals the additional charges for each installment in the range. A percent row (IsInPer = 1)
    ''' is taken as a share of that installment's fixed amount; for example, 10 on a fixed 2000 adds
    ''' 200. Any other row adds its amount as it stands, so 150 adds 150. A Byte optional set to
    ''' Nothing is 0, so passing session 0 also falls back to the current session.
    ''' </summary>
    Public Function GetAdditionalAmount(ByVal Registration_No As Long, ByVal PartSeqNo As Byte, ByVal V_Type As Byte, ByVal Installment_NoFrom As Byte, ByVal Installment_NoTo As Byte, ByVal FH_Code As String, Optional ByVal byteSessionCode As Byte = Nothing) As Double

        Dim dblAmount, dblFXAmount As Double
        Dim strComments As String
        Dim byteIsInPer, SessionCode As Byte
        Dim dblPlissamt As Double
        Dim i As Byte

        strComments = ""
        dblPlissamt = 0
        If byteSessionCode = Nothing Then
            SessionCode = G__CUR_SESSIONCODE
        Else
            SessionCode = byteSessionCode
        End If

        For i = Installment_NoFrom To Installment_NoTo
            ' The ByRef outputs are overwritten on every pass, and an installment with no row adds
            ' 0.
            GetAdditionalChargeDetails(Registration_No, PartSeqNo, V_Type, i, FH_Code, dblAmount, byteIsInPer, strComments)
            If byteIsInPer = 1 Then 'Percentage
                dblFXAmount = GetFixedAmountForStudent(Registration_No, SessionCode, V_Type, i, FH_Code, "")
                dblPlissamt = dblPlissamt + dblFXAmount * dblAmount / 100
            Else
                dblPlissamt = dblPlissamt + dblAmount
            End If
        Next
        GetAdditionalAmount = dblPlissamt
    End Function

    ''' <summary>
    ''' Same lookup pattern as GetAdditionalChargeDetails, run against P_Concession. When no row
    ''' matches, the concession, the percent flag and the comments come back as 0 or "".
    ''' </summary>
    Public Sub GetConcessionDetails(ByVal Registration_No As Long, ByVal PartSeqNo As Byte, ByVal V_Type As Byte, ByVal Installment_No As Byte, ByVal FH_Code As String, ByRef dblConcession As Double, ByRef byteIsConInPer As Byte, ByRef strComments As String)

        Dim objOLEDBCommand As OleDb.OleDbCommand
        Dim objOLEDBReader As OleDb.OleDbDataReader
        Dim Connection As Object = New OleDBConnection

        Connection.ConnectionString = ConString
        Connection.open()
        Try
        objOLEDBCommand = New OleDb.OleDbCommand("Select Concession,IsConInPer,Comments From P_Concession Where Registration_No=" & Registration_No & " And Part_Seq_No=" & PartSeqNo & " And V_Type=" & V_Type & " And Installment_No=" & Installment_No & " And FH_Code=? ", Connection)
        objOLEDBCommand.Parameters.Add(New OleDb.OleDbParameter("@FH_Code", Trim(FH_Code)))
        objOLEDBReader = objOLEDBCommand.ExecuteReader()

        If objOLEDBReader.Read() Then
            dblConcession = objOLEDBReader.GetDouble(0)
            byteIsConInPer = objOLEDBReader.GetByte(1)
            strComments = If(objOLEDBReader.IsDBNull(2), "", objOLEDBReader.GetString(2))
        Else
            dblConcession = 0
            byteIsConInPer = 0
            strComments = ""
        End If
        Finally
            Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Totals the concessions over the installment range, using the same percent or flat rule as
    ''' GetAdditionalAmount. For example, 5 percent of a fixed 1000 gives 50.
    ''' </summary>
    Public Function GetConcessionAmount(ByVal Registration_No As Long, ByVal PartSeqNo As Byte, ByVal V_Type As Byte, ByVal Installment_NoFrom As Byte, ByVal Installment_NoTo As Byte, ByVal FH_Code As String, Optional ByVal byteSessionCode As Byte = Nothing) As Double

        Dim dblAmount, dblFXAmount As Double
        Dim byteIsInPer, SessionCode As Byte
        Dim strComments As String
        Dim dblTotalConcession As Double
        Dim i As Byte

        If byteSessionCode = Nothing Then
            SessionCode = G__CUR_SESSIONCODE
        Else
            SessionCode = byteSessionCode
        End If

        strComments = ""
        dblTotalConcession = 0
        For i = Installment_NoFrom To Installment_NoTo
            GetConcessionDetails(Registration_No, PartSeqNo, V_Type, i, FH_Code, dblAmount, byteIsInPer, strComments)
            If byteIsInPer = 1 Then 'Percentage
                dblFXAmount = GetFixedAmountForStudent(Registration_No, SessionCode, V_Type, i, FH_Code, "")
                dblTotalConcession = dblTotalConcession + dblFXAmount * dblAmount / 100
            Else
                dblTotalConcession = dblTotalConcession + dblAmount
            End If
        Next
        ' For a head whose type is "C" the total is negated, so the 50 above would be returned as
        ' -50.
        If Trim(GetFH_TypeToFH_Code(FH_Code)) = "C" Then
            dblTotalConcession = -1 * dblTotalConcession
        End If
        GetConcessionAmount = dblTotalConcession
    End Function

    ''' <summary>
    ''' The chargeable amount for each installment is its fixed amount plus its additional amount;
    ''' concessions are not subtracted here.
    ''' </summary>
    Public Function GetChargeableAmount(ByVal Registration_No As Long, ByVal PartSeqNo As Byte, ByVal V_Type As Byte, ByVal Installment_NoFrom As Byte, ByVal Installment_NoTo As Byte, ByVal FH_Code As String, Optional ByVal byteSessionCode As Byte = Nothing) As Double
        'Calculate Chargeable Amount for the period
        'Chargable Amount not dependent upon heads,only it is concerned with Installment no
        Dim dblAmount, dblFXAmount As Double
        Dim i, SessionCode As Byte

        dblAmount = 0
        i = Installment_NoFrom
        If byteSessionCode = Nothing Then
            SessionCode = G__CUR_SESSIONCODE
        Else
            SessionCode = byteSessionCode
        End If
        Do While i <= Installment_NoTo
            dblFXAmount = GetFixedAmountForStudent(Registration_No, SessionCode, V_Type, i, FH_Code, "")
            ' GetAdditionalAmount is called with the range i to i, so each installment's
            ' additional charge is counted once.
            dblFXAmount = dblFXAmount + GetAdditionalAmount(Registration_No, PartSeqNo, V_Type, i, i, FH_Code, SessionCode)
            dblAmount = dblAmount + dblFXAmount
            i = i + 1
        Loop

        ' If no charge is defined and the head is not of type "C", the amount already deposited on
        ' the head for the range is returned instead. For example, no fixed or additional rows but
        ' 300 deposited returns 300. VB's And does not short-circuit, so GetFH_TypeToFH_Code runs
        ' even when dblAmount is not 0.
        If dblAmount = 0 And Trim(GetFH_TypeToFH_Code(FH_Code)) <> "C" Then
            dblAmount = GetPaidAmountOnFH(Registration_No, PartSeqNo, Installment_NoFrom, Installment_NoTo, V_Type, FH_Code, SessionCode)
        End If

        GetChargeableAmount = dblAmount
    End Function

    ''' <summary>
    ''' Same sum as GetChargeableAmount but without the fallback to the deposited amount, so a range
    ''' with no charges returns 0.
    ''' </summary>
    Public Function GetChargeableAmountExact(ByVal Registration_No As Long, ByVal PartSeqNo As Byte, ByVal V_Type As Byte, ByVal Installment_NoFrom As Byte, ByVal Installment_NoTo As Byte, ByVal FH_Code As String, Optional ByVal byteSessionCode As Byte = Nothing) As Double
        'Calculate Chargeable Amount for the period
        'Chargable Amount not dependent upon heads,only it is concerned with Installment no
        Dim dblAmount, dblFXAmount As Double
        Dim i, SessionCode As Byte

        dblAmount = 0
        i = Installment_NoFrom
        If byteSessionCode = Nothing Then
            SessionCode = G__CUR_SESSIONCODE
        Else
            SessionCode = byteSessionCode
        End If
        Do While i <= Installment_NoTo
            dblFXAmount = GetFixedAmountForStudent(Registration_No, SessionCode, V_Type, i, FH_Code, "")
            dblFXAmount = dblFXAmount + GetAdditionalAmount(Registration_No, PartSeqNo, V_Type, i, i, FH_Code, SessionCode)
            dblAmount = dblAmount + dblFXAmount
            i = i + 1
        Loop

        GetChargeableAmountExact = dblAmount
    End Function
    ''' <summary>
    ''' Sums Amt_Deposited on vouchers with Flag 'O' for the student, part, voucher type, head and
    ''' session. A voucher counts when its span from Installment_No to Installment_NoTo overlaps the
    ''' requested range. Asking for 3 to 5 includes a voucher for 1 to 3 but not one for 6 to 8, and
    ''' the whole deposit of an overlapping voucher is counted.
    ''' </summary>
    Public Function GetPaidAmountOnFH(ByVal RegistrationNo As Long, ByVal Part_Seq_No As Byte, ByVal Installment_NoFrom As Byte, ByVal Installment_NoTo As Byte, ByVal V_TypeCode As Byte, ByVal FH_Code As String, Optional ByVal SessionCode As Byte = Nothing) As Double

        Dim OLEDBCommand As OleDb.OleDbCommand
        Dim byteSessionCode As Byte
        Dim Connection As Object = New OleDBConnection

        Connection.ConnectionString = ConString
        Connection.open()

        ' A session code of 0, or none passed, means the current session.
        If SessionCode = Nothing Then
            byteSessionCode = G__CUR_SESSIONCODE
        Else
            byteSessionCode = SessionCode
        End If

        OLEDBCommand = New OleDb.OleDbCommand("Select Sum(Amt_Deposited) From P_FeeVoucherDetails,P_FeeVoucher Where Registration_No=" & RegistrationNo & " And Part_Seq_No=" & Part_Seq_No & " And Not (Installment_NoTo < " & Installment_NoFrom & " Or Installment_No > " & Installment_NoTo & ") And P_FeeVoucher.V_Type=" & V_TypeCode & " And FH_Code=? And P_FeeVoucher.V_Type=P_FeeVoucherDetails.V_Type And P_FeeVoucher.V_No=P_FeeVoucherDetails.V_No And Flag='O' And SessionCode=" & byteSessionCode & "", Connection)
        OLEDBCommand.Parameters.Add(New OleDb.OleDbParameter("@FH_Code", Trim(FH_Code)))

        Try
            ' When no rows match, Sum returns NULL, CDbl of DBNull throws, and the Catch turns
            ' that into 0.
            GetPaidAmountOnFH = CDbl(OLEDBCommand.ExecuteScalar())
        Catch ex As Exception
            GetPaidAmountOnFH = 0
        End Try
        Connection.Close()
    End Function

    ''' <summary>
    ''' Uses two sums over vouchers VNoFrom to VNoTo inclusive of one type with Flag 'O': one over
    ''' heads of type "C" and one over all other heads. U_ID "All" removes the user filter; any
    ''' other value filters on the trimmed UserCode.
    ''' </summary>
    Public Function NetAmountReceivedOnFeeVoucher(ByVal VNoFrom As Long, ByVal VNoTo As Long, ByVal VType As Byte, Optional ByVal U_ID As String = "All") As Double

        Dim Connection As Object = New OleDBConnection
        Dim OLEDBCommand As OleDb.OleDbCommand

        Dim conAmount, Amount As Double
        Dim Sc As Object

        Connection.ConnectionString = ConString
        Connection.Open()
        If Trim(U_ID) = "All" Then
            OLEDBCommand = New OleDb.OleDbCommand("Select Sum(Amt_Deposited) From P_FeeVoucherDetails,P_FeeVoucher Where P_FeeVoucherDetails.V_No=P_FeeVoucher.V_No And P_FeeVoucherDetails.V_Type=P_FeeVoucher.V_Type And Flag='O' And P_FeeVoucherDetails.V_No>=" & VNoFrom & " And P_FeeVoucherDetails.V_No <=" & VNoTo & " And P_FeeVoucherDetails.V_Type=" & VType & " And FH_Code In ( Select FH_Code From P_FeeHeads Where FH_Type = 'C') ", Connection)
        Else
            OLEDBCommand = New OleDb.OleDbCommand("Select Sum(Amt_Deposited) From P_FeeVoucherDetails,P_FeeVoucher Where P_FeeVoucherDetails.V_No=P_FeeVoucher.V_No And P_FeeVoucherDetails.V_Type=P_FeeVoucher.V_Type And Flag='O' And P_FeeVoucherDetails.V_No>=" & VNoFrom & " And P_FeeVoucherDetails.V_No <=" & VNoTo & " And P_FeeVoucherDetails.V_Type=" & VType & " And UserCode=? And FH_Code In ( Select FH_Code From P_FeeHeads Where FH_Type = 'C') ", Connection)
            OLEDBCommand.Parameters.Add(New OleDb.OleDbParameter("@UserCode", Trim(U_ID)))
        End If
        Try
            ' An empty sum is NULL and makes CDbl throw, so conAmount becomes 0.
            conAmount = CDbl(OLEDBCommand.ExecuteScalar())
        Catch ex As Exception
            conAmount = 0
        End Try
        ' The same connection is reused for the second command.
        OLEDBCommand = Nothing
        If Trim(U_ID) = "All" Then
            OLEDBCommand = New OleDb.OleDbCommand("Select Sum(Amt_Deposited) From P_FeeVoucherDetails,P_FeeVoucher Where P_FeeVoucherDetails.V_No=P_FeeVoucher.V_No And P_FeeVoucherDetails.V_Type=P_FeeVoucher.V_Type And Flag='O' And P_FeeVoucherDetails.V_No>=" & VNoFrom & " And P_FeeVoucherDetails.V_No <=" & VNoTo & " And P_FeeVoucherDetails.V_Type=" & VType & " And FH_Code In ( Select FH_Code From P_FeeHeads Where FH_Type <> 'C') ", Connection)
        Else
            OLEDBCommand = New OleDb.OleDbCommand("Select Sum(Amt_Deposited) From P_FeeVoucherDetails,P_FeeVoucher Where P_FeeVoucherDetails.V_No=P_FeeVoucher.V_No And P_FeeVoucherDetails.V_Type=P_FeeVoucher.V_Type And Flag='O' And P_FeeVoucherDetails.V_No>=" & VNoFrom & " And P_FeeVoucherDetails.V_No <=" & VNoTo & " And P_FeeVoucherDetails.V_Type=" & VType & " And UserCode=? And FH_Code In ( Select FH_Code From P_FeeHeads Where FH_Type <> 'C') ", Connection)
            OLEDBCommand.Parameters.Add(New OleDb.OleDbParameter("@UserCode", Trim(U_ID)))
        End If


        Try
            Sc = OLEDBCommand.ExecuteScalar()
            ' Amount keeps its default 0 when the second sum is NULL. If this query throws, the
            ' whole result is 0 even when conAmount is not 0.
            If Not IsDBNull(Sc) Then Amount = Sc
            ' Heads of type 'C' are subtracted from the rest. For example, 5000 on other heads
            ' with 500 on 'C' heads gives 4500.
            NetAmountReceivedOnFeeVoucher = Amount - conAmount
        Catch ex As Exception
            NetAmountReceivedOnFeeVoucher = 0
        End Try
        Connection.Close()
    End Function

    ''' <summary>
    ''' Sums Amount on receipt vouchers with Flag 'O' for one RC_Code whose V_Date falls between
    ''' DateFrom and DateTo inclusive. The dates are written into the SQL as literals by
    ''' MakeDateConstForDisp for G__DATABASE_ENV. UserCode "All" skips the user filter, and a NULL
    ''' sum or any error returns 0.
    ''' </summary>
    Public Function GetCollectionOfRC(ByVal RCCode As String, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal UserCode As String) As Double
        Dim OLEDBCommand As OleDb.OleDbCommand
        Dim Connection As Object = New OleDBConnection

        Connection.ConnectionString = ConString
        Connection.open()

        If Trim(UserCode) = "All" Then
            OLEDBCommand = New OleDb.OleDbCommand("Select Sum(Amount) From P_ReceiptVoucher,P_ReceiptVoucherDetails Where RC_Code=? And V_Date >=" & MakeDateConstForDisp(DateFrom, G__DATABASE_ENV) & " And V_Date <=" & MakeDateConstForDisp(DateTo, G__DATABASE_ENV) & " And P_ReceiptVoucher.V_No=P_ReceiptVoucherDetails.V_No And P_ReceiptVoucher.V_Type=P_ReceiptVoucherDetails.V_Type And Flag='O'", Connection)
            OLEDBCommand.Parameters.Add(New OleDb.OleDbParameter("@RC_Code", RCCode))
        Else
            OLEDBCommand = New OleDb.OleDbCommand("Select Sum(Amount) From P_ReceiptVoucher,P_ReceiptVoucherDetails Where RC_Code=? And V_Date >=" & MakeDateConstForDisp(DateFrom, G__DATABASE_ENV) & " And V_Date <=" & MakeDateConstForDisp(DateTo, G__DATABASE_ENV) & " And UserCode=? And P_ReceiptVoucher.V_No=P_ReceiptVoucherDetails.V_No And P_ReceiptVoucher.V_Type=P_ReceiptVoucherDetails.V_Type And Flag='O'", Connection)
            ' Parameters must be added in the order of the ? marks: RC_Code first, then UserCode.
            ' RC_Code is passed untrimmed, while UserCode is trimmed.
            OLEDBCommand.Parameters.Add(New OleDb.OleDbParameter("@RC_Code", RCCode))
            OLEDBCommand.Parameters.Add(New OleDb.OleDbParameter("@UserCode", Trim(UserCode)))
        End If

        Try
            GetCollectionOfRC = CDbl(OLEDBCommand.ExecuteScalar())
        Catch ex As Exception
            GetCollectionOfRC = 0
        End Try
        Connection.Close()
    End Function

    ''' <summary>
    ''' Same as GetCollectionOfRC but sums Amt_Deposited on fee vouchers for one FH_Code, with the
    ''' same date range, the "All" rule and the 0 on a NULL sum or error.
    ''' </summary>
    Public Function GetCollectionOfFH(ByVal FHCode As String, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal UserCode As String) As Double
        Dim OLEDBCommand As OleDb.OleDbCommand
        Dim Connection As Object = New OleDBConnection

        Connection.ConnectionString = ConString
        Connection.open()
        If Trim(UserCode) = "All" Then
            OLEDBCommand = New OleDb.OleDbCommand("Select Sum(Amt_Deposited) From P_FeeVoucher,P_FeeVoucherDetails Where FH_Code=? And V_Date >=" & MakeDateConstForDisp(DateFrom, G__DATABASE_ENV) & " And V_Date <=" & MakeDateConstForDisp(DateTo, G__DATABASE_ENV) & " And P_FeeVoucher.V_No=P_FeeVoucherDetails.V_No And P_FeeVoucher.V_Type=P_FeeVoucherDetails.V_Type And Flag='O'", Connection)
            OLEDBCommand.Parameters.Add(New OleDb.OleDbParameter("@FH_Code", FHCode))
        Else
            OLEDBCommand = New OleDb.OleDbCommand("Select Sum(Amt_Deposited) From P_FeeVoucher,P_FeeVoucherDetails Where FH_Code=? And V_Date >=" & MakeDateConstForDisp(DateFrom, G__DATABASE_ENV) & " And V_Date <=" & MakeDateConstForDisp(DateTo, G__DATABASE_ENV) & " And UserCode=? And P_FeeVoucher.V_No=P_FeeVoucherDetails.V_No And P_FeeVoucher.V_Type=P_FeeVoucherDetails.V_Type And Flag='O'", Connection)
            OLEDBCommand.Parameters.Add(New OleDb.OleDbParameter("@FH_Code", FHCode))
            OLEDBCommand.Parameters.Add(New OleDb.OleDbParameter("@UserCode", Trim(UserCode)))
        End If

        Try
            GetCollectionOfFH = CDbl(OLEDBCommand.ExecuteScalar())
        Catch ex As Exception
            GetCollectionOfFH = 0
        End Try
        Connection.close()
    End Function

    ''' <summary>
    ''' The rows are read in ascending SessionCode order and each one overwrites the last, so the
    ''' highest session is returned. For example, sessions 3 and 5 give 5, and a student with no
    ''' rows gives 0.
    ''' </summary>
    Public Function GetSessionCodeOfStudent(ByVal Registration_No As Long, ByVal Part As Byte) As Byte

        Dim OLEDBCommand As OleDb.OleDbCommand
        Dim OLEDBReader As OleDb.OleDbDataReader
        Dim byteSessionCode As Byte
        Dim Connection As Object = New OleDBConnection

        Connection.ConnectionString = ConString
        Connection.open()

        OLEDBCommand = New OleDb.OleDbCommand("Select SessionCode From P_StudentInPart Where Registration_No=" & Registration_No & " And Part_Seq_No=" & Part & " Order By SessionCode", Connection)
        OLEDBReader = OLEDBCommand.ExecuteReader()

        byteSessionCode = 0
        Do While OLEDBReader.Read()
            byteSessionCode = OLEDBReader.GetByte(0)
        Loop

        GetSessionCodeOfStudent = byteSessionCode
        Connection.close()
    End Function

    ''' <summary>
    ''' Returns the part of the first row ExecuteScalar yields for the student and session. A failed
    ''' query or a failed conversion returns 0.
    ''' </summary>
    Public Function GetPartSeqNoOfStudent(ByVal Registration_No As Long, ByVal SessionCode As Byte) As Byte
        Dim OLEDBCommand As OleDb.OleDbCommand
        Dim Connection As Object = New OleDBConnection

        Connection.ConnectionString = ConString
        Connection.open()

        OLEDBCommand = New OleDb.OleDbCommand("Select Part_Seq_No From P_StudentInPart Where Registration_No=" & Registration_No & " And SessionCode=" & SessionCode & " ", Connection)

        Try
            GetPartSeqNoOfStudent = CByte(OLEDBCommand.ExecuteScalar())
        Catch ex As Exception
            GetPartSeqNoOfStudent = 0
        End Try
        Connection.close()
    End Function

    ''' <summary>
    ''' Max over no rows yields one row holding NULL, which the IsDBNull check turns into 0.
    ''' Otherwise it returns the student's highest Part_Seq_No.
    ''' </summary>
    Public Function GetLastPartSeqNoOfStudent(ByVal Registration_No As Long) As Byte
        Dim OLEDBCommand As OleDb.OleDbCommand
        Dim OLEDBReader As OleDb.OleDbDataReader
        Dim byteSeqNo As Byte
        Dim Connection As Object = New OleDBConnection

        Connection.ConnectionString = ConString
        Connection.open()
        OLEDBCommand = New OleDb.OleDbCommand("Select Max(Part_Seq_No) From P_StudentInPart Where Registration_No=" & Registration_No & "", Connection)
        OLEDBReader = OLEDBCommand.ExecuteReader()

        byteSeqNo = 0
        If OLEDBReader.Read() Then
            If OLEDBReader.IsDBNull(0) Then
                byteSeqNo = 0
            Else
                byteSeqNo = OLEDBReader.GetByte(0)
            End If
        End If

        Connection.close()
        GetLastPartSeqNoOfStudent = byteSeqNo
    End Function

#End Region

End Module
