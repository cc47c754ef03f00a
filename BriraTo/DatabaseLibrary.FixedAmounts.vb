' Looks up fee-voucher numbers, document descriptions, fee book numbers and fixed fee amounts,
' opening a fresh OLE DB connection from the module-level ConString in each function. The
' fixed-amount functions build on one another. The single-installment course and subject lookups
' fall back to the "General" category and record a hit or miss in the shared
' G__tmpIsRecordFoundStatus. The range overloads sum those lookups per installment.
' GetFixedAmountForStudent uses a per-student adjustment if one exists, otherwise the course
' amount plus each chosen subject's amount. Queries use '?' placeholders, which OLE DB binds by
' position, so parameters must be added in placeholder order.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb

Partial Module DatabaseLibrary

    '---------------------------------------------END OF DECLARATION BLOCK-----------------------------------------------

    Public Function GetDateOfSubmitedInst(ByVal RegistrationNo As Long, ByVal Part_Seq_No As Byte, ByVal V_TypeCode As Byte, ByVal Installment_NoFrom As Byte) As Date
        'Revised On 20050802
        Dim DBCon As Object = New OleDbConnection
        Dim cmd As OleDbCommand
        Dim rs As OleDbDataReader
        Dim strSQL As String
        Dim vDate As Date

        ' DBCon is typed Object, so ConnectionString, open and close are resolved late-bound at
        ' run time, which Option Strict Off permits.
        DBCon.ConnectionString = ConString
        DBCon.open()

        ' Finds the voucher date for one installment of a registration's part and voucher type,
        ' limited to rows whose Flag is 'O'. All keys here are numeric and concatenated straight
        ' into the SQL text.
        strSQL = "Select V_Date From P_FeeVoucher " & _
                 "Where Registration_No=" & RegistrationNo & _
                 " And Part_Seq_No=" & Part_Seq_No & _
                 " And V_Type=" & V_TypeCode & _
                 " And Installment_No=" & Installment_NoFrom & _
                 " And Flag='O'"

        cmd = New OleDbCommand(strSQL, DBCon)
        rs = cmd.ExecuteReader

        ' Only the first matching row is read; when nothing matches, vDate keeps the default Date
        ' value and that is what the caller receives.
        If rs.Read Then
            vDate = rs.GetDateTime(0)
        End If

        rs = Nothing
        GetDateOfSubmitedInst = vDate
        DBCon.close()
    End Function

    Public Function GetDocDescToDocCodeSeq(ByVal CourseCode As String, ByVal DocCodeSeq As Byte) As String
        'added on 20070518
        Dim DBCon As Object = New OleDbConnection
        Dim cmd As OleDbCommand

        DBCon.ConnectionString = ConString
        DBCon.open()

        ' DocCodeSeq is concatenated into the text while CourseCode, trimmed first, fills the
        ' single '?' placeholder.
        cmd = New OleDbCommand("Select DocDesc From P_RequiredDocument Where CourseCode=? And DocCodeSeq=" & DocCodeSeq & " ", DBCon)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(CourseCode)))
        Try
            ' ExecuteScalar yields the first column of the first row, or Nothing when no row
            ' matches, which under Option Strict Off becomes a Nothing string rather than an empty
            ' one. A query error or an unconvertible value such as DBNull lands in the Catch and
            ' returns an empty string.
            GetDocDescToDocCodeSeq = cmd.ExecuteScalar

        Catch ex As Exception
            GetDocDescToDocCodeSeq = ""

        End Try

        DBCon.Close()
    End Function

    Public Function GetFeeVnoBySrNo(ByVal FinYearCode As Short, ByVal VType As Byte, ByVal BookNo As Short, ByVal VSrNo As Long) As Long
        'added on 20070523
        Dim DBCon As Object = New OleDbConnection
        Dim cmd As OleDbCommand

        DBCon.ConnectionString = ConString
        DBCon.open()

        ' Maps a voucher book serial (financial year, voucher type, book number, serial within the
        ' book) to the voucher number stored in P_FeeVoucher.
        cmd = New OleDbCommand("Select V_No From P_FeeVoucher Where FinYearCode=" & FinYearCode & " And V_Type=" & VType & " And BookNo=" & BookNo & " And VSrNo=" & VSrNo & "", DBCon)
        Try
            ' A missing row gives Nothing, which converts to 0; a DBNull value or a query error
            ' reaches the Catch and also gives 0, so the caller sees the same 0 for both.
            GetFeeVnoBySrNo = cmd.ExecuteScalar
        Catch ex As Exception
            GetFeeVnoBySrNo = 0
        End Try

        DBCon.Close()
    End Function

    Public Function GetReceiptVnoBySrNo(ByVal FinYearCode As Short, ByVal VType As Byte, ByVal BookNo As Short, ByVal VSrNo As Long) As Long
        'added on 20070523
        Dim DBCon As Object = New OleDbConnection
        Dim cmd As OleDbCommand

        DBCon.ConnectionString = ConString
        DBCon.open()

        ' Same serial-to-number lookup as GetFeeVnoBySrNo but against receipt vouchers; 0 means no
        ' match or an error.
        cmd = New OleDbCommand("Select V_No From P_ReceiptVoucher Where FinYearCode=" & FinYearCode & " And V_Type=" & VType & " And BookNo=" & BookNo & " And VSrNo=" & VSrNo & "", DBCon)
        Try
            GetReceiptVnoBySrNo = cmd.ExecuteScalar
        Catch ex As Exception
            GetReceiptVnoBySrNo = 0
        End Try

        DBCon.Close()

    End Function

    Public Function GetRefundVnoBySrNo(ByVal FinYearCode As Short, ByVal VType As Byte, ByVal BookNo As Short, ByVal VSrNo As Long) As Long
        'added on 20070523
        Dim DBCon As Object = New OleDbConnection
        Dim cmd As OleDbCommand

        DBCon.ConnectionString = ConString
        DBCon.open()

        ' Same serial-to-number lookup against refund vouchers, with 0 for no match or an error.
        cmd = New OleDbCommand("Select V_No From P_RefundVoucher Where FinYearCode=" & FinYearCode & " And V_Type=" & VType & " And BookNo=" & BookNo & " And VSrNo=" & VSrNo & "", DBCon)
        Try
            GetRefundVnoBySrNo = cmd.ExecuteScalar
        Catch ex As Exception
            GetRefundVnoBySrNo = 0
        End Try

        DBCon.Close()

    End Function

    Public Function GetFormSaleVnoBySrNo(ByVal FinYearCode As Short, ByVal VType As Byte, ByVal BookNo As Short, ByVal VSrNo As Long) As Long
        'added on 20070612
        Dim DBCon As Object = New OleDbConnection
        Dim cmd As OleDbCommand

        DBCon.ConnectionString = ConString
        DBCon.open()

        ' Same serial-to-number lookup against form-sale vouchers, with 0 for no match or an
        ' error.
        cmd = New OleDbCommand("Select V_No From P_FormSale Where FinYearCode=" & FinYearCode & " And V_Type=" & VType & " And BookNo=" & BookNo & " And VSrNo=" & VSrNo & "", DBCon)
        Try
            GetFormSaleVnoBySrNo = cmd.ExecuteScalar
        Catch ex As Exception
            GetFormSaleVnoBySrNo = 0
        End Try

        DBCon.Close()

    End Function

    Public Function GetFeeBookNoOfCourse(ByVal CourseCode As String, ByVal PartSeqNo As Byte, ByVal EnrollmentType As String) As Integer
        Dim DBCon As Object = New OleDbConnection
        Dim cmd As OleDbCommand

        DBCon.ConnectionString = ConString
        DBCon.open()

        ' Only the trimmed value "Private" selects the FeeBookNoP column; any other enrollment
        ' type, including an empty one, reads FeeBookNo.
        If Trim(EnrollmentType) = "Private" Then
            cmd = New OleDbCommand("Select FeeBookNoP From P_Course_Part Where CourseCode=? And Part_Seq_No=" & PartSeqNo & "", DBCon)
        Else
            cmd = New OleDbCommand("Select FeeBookNo From P_Course_Part Where CourseCode=? And Part_Seq_No=" & PartSeqNo & "", DBCon)
        End If

        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(CourseCode)))
        Try
            GetFeeBookNoOfCourse = cmd.ExecuteScalar

        Catch ex As Exception
            ' An error defaults the book number to 1, whereas a missing row returns Nothing, which
            ' converts to 0 rather than 1.
            GetFeeBookNoOfCourse = 1

        End Try

        DBCon.Close()
    End Function

    Public Function GetFixedAmountOfCourse(ByVal SessionCode As Byte, ByVal V_TypeCode As Byte, ByVal CourseCode As String, ByVal Part_Seq_No As Byte, ByVal Installment_No As Byte, ByVal FH_Code As String, ByVal Gender As String, ByVal Category As String, ByVal EnrollType As String) As Double
        'Revised On 20051212
        Dim DBCon As Object = New OleDbConnection
        Dim cmd As OleDbCommand
        Dim rs As OleDbDataReader
        Dim strSQL As String
        Dim FixedAmount As Double

        DBCon.ConnectionString = ConString
        DBCon.open()

        ' The first lookup uses the student's own category. The five '?' values bind in the order
        ' CourseCode, FH_Code, Gender, Category, EnrollType, and CourseCode is passed untrimmed,
        ' unlike the other strings.
        strSQL = "Select Amt_Charges From P_AmountInFH " &
                 "Where SessionCode=" & SessionCode & _
                 " And V_Type=" & V_TypeCode & _
                 " And CourseCode=? And Part_Seq_No=" & Part_Seq_No & _
                 " And Installment_No=" & Installment_No & _
                 " And FH_Code=? And Gender=? And Category=? And EnrollType=?"

        cmd = New OleDbCommand(strSQL, DBCon)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", CourseCode))
        cmd.Parameters.Add(New OleDbParameter("@FH_Code", Trim(FH_Code)))
        cmd.Parameters.Add(New OleDbParameter("@Gender", Trim(Gender)))
        cmd.Parameters.Add(New OleDbParameter("@Category", Trim(Category)))
        cmd.Parameters.Add(New OleDbParameter("@EnrollType", Trim(EnrollType)))
        Try
        ' Both lookups run inside the Try so Finally closes the connection even if a query fails.
        ' GetDouble throws if Amt_Charges is null or not stored as a double.
        rs = cmd.ExecuteReader

        If rs.Read Then
            FixedAmount = rs.GetDouble(0)
            ' G__tmpIsRecordFoundStatus is shared state: 0 after a hit in either lookup, 1 when
            ' both miss. The next fixed-amount lookup overwrites it, so a caller must read it
            ' immediately.
            G__tmpIsRecordFoundStatus = 0
        Else
            'CHECK WITH GENERAL CATEGORY
            cmd = Nothing
            rs = Nothing

            strSQL = "Select Amt_Charges From P_AmountInFH " & _
                     "Where SessionCode=" & SessionCode & _
                     " And V_Type=" & V_TypeCode & _
                     " And CourseCode=? And Part_Seq_No=" & Part_Seq_No & _
                     " And Installment_No=" & Installment_No & _
                     " And FH_Code=? And Gender=? And Category=? And EnrollType=?"

            ' Retries with Category fixed to "General" and every other key unchanged; when the
            ' caller's category already is "General", this repeats the first query.
            cmd = New OleDbCommand(strSQL, DBCon)
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", CourseCode))
            cmd.Parameters.Add(New OleDbParameter("@FH_Code", Trim(FH_Code)))
            cmd.Parameters.Add(New OleDbParameter("@Gender", Trim(Gender)))
            cmd.Parameters.Add(New OleDbParameter("@Category", "General"))
            cmd.Parameters.Add(New OleDbParameter("@EnrollType", Trim(EnrollType)))

            rs = cmd.ExecuteReader
            If rs.Read Then
                FixedAmount = rs.GetDouble(0)
                G__tmpIsRecordFoundStatus = 0
            Else
                'IF NOT FOUND THEN
                FixedAmount = 0
                ' When both lookups miss, the function returns 0 with status 1. A stored zero rate
                ' also returns 0 but with status 0, so only the status tells the two apart.
                G__tmpIsRecordFoundStatus = 1
            End If
        End If
        GetFixedAmountOfCourse = FixedAmount
        Finally
            DBCon.Close()
        End Try
    End Function

    Public Function GetFixedAmountOnSubject(ByVal SessionCode As Byte, ByVal V_TypeCode As Byte, ByVal CourseCode As String, ByVal Part_Seq_No As Byte, ByVal Installment_No As Byte, ByVal FH_Code As String, ByVal Gender As String, ByVal Category As String, ByVal EnrollType As String, ByVal SubjectCode As String) As Double
        'Revised On 20070129
        Dim DBCon As Object = New OleDbConnection
        Dim cmd As OleDbCommand
        Dim rs As OleDbDataReader
        Dim strSQL As String
        Dim FixedAmount As Double

        DBCon.ConnectionString = ConString
        DBCon.open()

        ' Subject rates are filtered by session, voucher type, installment, fee head, gender,
        ' category, enrollment type and subject. The five string keys bind to '?' in that order.
        strSQL = "Select Amt_Charges From P_AmountOnSubject " & _
                 "Where SessionCode=" & SessionCode & _
                 " And V_Type=" & V_TypeCode & _
                 " And Installment_No=" & Installment_No & _
                 " And FH_Code=? And Gender=? And Category=? And EnrollType=? And SubjectCode=?"

        cmd = New OleDbCommand(strSQL, DBCon)
        cmd.Parameters.Add(New OleDbParameter("@FH_Code", Trim(FH_Code)))
        cmd.Parameters.Add(New OleDbParameter("@Gender", Trim(Gender)))
        cmd.Parameters.Add(New OleDbParameter("@Category", Trim(Category)))
        cmd.Parameters.Add(New OleDbParameter("@EnrollType", Trim(EnrollType)))
        cmd.Parameters.Add(New OleDbParameter("@SubjectCode", Trim(SubjectCode)))
        Try
        ' As in the course lookup, both queries sit inside the Try so Finally closes the
        ' connection on any failure.
        rs = cmd.ExecuteReader

        If rs.Read Then
            FixedAmount = rs.GetDouble(0)
            G__tmpIsRecordFoundStatus = 0
        Else
            'CHECK WITH GENERAL CATEGORY
            cmd = Nothing
            rs = Nothing

            strSQL = "Select Amt_Charges From P_AmountOnSubject " & _
                     "Where SessionCode=" & SessionCode & _
                     " And V_Type=" & V_TypeCode & _
                     " And Installment_No=" & Installment_No & _
                     " And FH_Code=? And Gender=? And Category=? And EnrollType=? And SubjectCode=?"

            cmd = New OleDbCommand(strSQL, DBCon)
            cmd.Parameters.Add(New OleDbParameter("@FH_Code", Trim(FH_Code)))
            cmd.Parameters.Add(New OleDbParameter("@Gender", Trim(Gender)))
            ' The fallback keeps the same subject and other keys and replaces only the category
            ' with "General".
            cmd.Parameters.Add(New OleDbParameter("@Category", "General"))
            cmd.Parameters.Add(New OleDbParameter("@EnrollType", Trim(EnrollType)))
            cmd.Parameters.Add(New OleDbParameter("@SubjectCode", Trim(SubjectCode)))

            rs = cmd.ExecuteReader
            If rs.Read Then
                FixedAmount = rs.GetDouble(0)
                G__tmpIsRecordFoundStatus = 0
            Else
                'IF NOT FOUND THEN
                FixedAmount = 0
                ' A miss in both lookups returns 0 with status 1, just as the course lookup does.
                G__tmpIsRecordFoundStatus = 1
            End If

        End If
        GetFixedAmountOnSubject = FixedAmount
        Finally
            DBCon.Close()
        End Try

    End Function

    Public Function GetFixedAmountOfCourse(ByVal SessionCode As Byte, ByVal V_TypeCode As Byte, ByVal CourseCode As String, ByVal Part_Seq_No As Byte, ByVal Installment_NoFrom As Byte, ByVal Installment_NoTo As Byte, ByVal FH_Code As String, ByVal Gender As String, ByVal Category As String, ByVal EnrollType As String) As Double
        'Note: Installment_NoFrom AND Installment_NoTo indicated which range of Installment total amount to be returned.
        'Note: If only requires that particular installment amount then make them equals(Installment_NoFrom AND Installment_NoTo)
        Dim iInst As Byte
        Dim Amt As Double

        Amt = 0
        ' The nine-argument call resolves to the single-installment overload, not to this one.
        ' Each installment from From to To inclusive is added, for example From 1 and To 3 with
        ' rates 200, 200 and none give 400. If From exceeds To, the loop is skipped and 0 is
        ' returned. The status flag afterwards reflects only the last installment.
        For iInst = Installment_NoFrom To Installment_NoTo
            Amt = Amt + GetFixedAmountOfCourse(SessionCode, V_TypeCode, CourseCode, Part_Seq_No, iInst, FH_Code, Gender, Category, EnrollType)
        Next
        GetFixedAmountOfCourse = Amt
    End Function

    Public Function GetFixedAmountOnSubject(ByVal SessionCode As Byte, ByVal V_TypeCode As Byte, ByVal CourseCode As String, ByVal Part_Seq_No As Byte, ByVal Installment_NoFrom As Byte, ByVal Installment_NoTo As Byte, ByVal FH_Code As String, ByVal Gender As String, ByVal Category As String, ByVal EnrollType As String, ByVal SubjectCode As String) As Double
        'Note: Installment_NoFrom AND Installment_NoTo indicated which range of Installment total amount to be returned.
        'Note: If only requires that particular installment amount then make them equals(Installment_NoFrom AND Installment_NoTo)
        Dim iInst As Byte
        Dim Amt As Double

        Amt = 0
        ' Sums the single-installment subject rate over From to To inclusive in the same way; each
        ' call opens its own connection, and the status flag reflects only the last installment.
        For iInst = Installment_NoFrom To Installment_NoTo
            Amt = Amt + GetFixedAmountOnSubject(SessionCode, V_TypeCode, CourseCode, Part_Seq_No, iInst, FH_Code, Gender, Category, EnrollType, SubjectCode)
        Next
        GetFixedAmountOnSubject = Amt
    End Function

    Public Function GetFixedAmountForStudent(ByVal RegistrationNo As Long, ByVal SessionCode As Byte, ByVal V_TypeCode As Byte, ByVal Installment_No As Byte, ByVal FH_Code As String, Optional ByVal Catg As String = "") As Double
        'Revised On 20070129
        Dim CourseCode As String
        Dim Part_Seq_No As Byte
        Dim Category As String
        Dim Gender As String
        Dim EnrollType As String
        Dim DBCon As Object = New OleDbConnection
        Dim cmd As OleDbCommand
        Dim rs As OleDbDataReader
        Dim strSQL As String
        Dim FixedAmount As Double

        Dim SubjectCode As String

        ' The student's course, part for this session, gender and enrollment type are read before
        ' the connection opens. A non-blank Catg replaces the stored category for every lookup
        ' below.
        CourseCode = GetCourseCodeOfStudent(RegistrationNo)
        Part_Seq_No = GetPartSeqNoOfStudent(RegistrationNo, SessionCode)
        If Trim(Catg) = "" Then
            Category = GetCategoryOfStudent(RegistrationNo)
        Else
            Category = Catg
        End If
        Gender = GetGenderOfStudent(RegistrationNo)
        EnrollType = getEnrollmentTypeOfStudent(RegistrationNo)

        DBCon.ConnectionString = ConString
        DBCon.open()

        'First Check whether amount has already been adjusted in Fee Adjustment Menu
        strSQL = "Select Amt_Charges From P_FeeAdjustment " & _
                 "Where Registration_No=" & RegistrationNo & _
                 " And SessionCode=" & SessionCode & _
                 " And V_Type=" & V_TypeCode & _
                 " And Installment_No=" & Installment_No & _
                 " And FH_Code=?"

        ' The adjustment row is keyed on registration, session, voucher type, installment and fee
        ' head only. When present, it replaces the whole computed amount, subject charges
        ' included, and leaves G__tmpIsRecordFoundStatus untouched.
        cmd = New OleDbCommand(strSQL, DBCon)
        cmd.Parameters.Add(New OleDbParameter("@FH_Code", Trim(FH_Code)))
        Try
        rs = cmd.ExecuteReader

        If rs.Read Then
            'Amount is adjusted on this installment in Fee Adjustment Menu So No need to consider Main Course Part
            FixedAmount = rs.GetDouble(0)
        Else
            'Else If Amount is not adjusted in Fee Adjustment Menu then take Amount from Main Course Part
            FixedAmount = GetFixedAmountOfCourse(SessionCode, _
                                                    V_TypeCode, _
                                                    Trim(CourseCode), _
                                                    Part_Seq_No, _
                                                    Installment_No, _
                                                    FH_Code, _
                                                    Trim(Gender), _
                                                    Trim(Category), _
                                                    Trim(EnrollType))

            'Takes amount from Subject Charged
            cmd = Nothing

            ' Each subject chosen for this part adds its own rate for the same installment and fee
            ' head, with the General fallback applied per subject. For example, a course rate of
            ' 500 plus chosen subjects rated 100 and unrated gives 600.
            strSQL = "Select SubjectCode From P_SubjectsChoosen " & _
                     "Where Registration_No=" & RegistrationNo & _
                     " And Part_Seq_No=" & Part_Seq_No & _
                     ""
            cmd = New OleDbCommand(strSQL, DBCon)

            ' Each GetFixedAmountOnSubject call opens its own connection, so DBCon stays dedicated
            ' to this reader while the amounts accumulate. The status flag ends up reflecting only
            ' the last lookup made.
            rs = cmd.ExecuteReader
            Do While rs.Read
                SubjectCode = rs.GetString(0)
                FixedAmount = FixedAmount + GetFixedAmountOnSubject(SessionCode, _
                                                    V_TypeCode, _
                                                    Trim(CourseCode), _
                                                    Part_Seq_No, _
                                                    Installment_No, _
                                                    FH_Code, _
                                                    Trim(Gender), _
                                                    Trim(Category), _
                                                    Trim(EnrollType), _
                                                    SubjectCode)
            Loop

        End If

        Finally
            DBCon.Close()
        End Try
        ' The result is assigned after the Try, so an exception in either path reaches the caller
        ' once Finally has closed the connection.
        GetFixedAmountForStudent = FixedAmount

    End Function

    Public Function GetSebjectCodesForChargedAmt(ByVal RegistrationNo As Long, ByVal SessionCode As Byte, ByVal V_TypeCode As Byte, ByVal Installment_NoFrom As Byte, ByVal Installment_NoTo As Byte, ByVal FH_Code As String) As String
        Dim CourseCode As String
        Dim Part_Seq_No As Byte
        Dim Category As String
        Dim Gender As String
        Dim EnrollType As String
        Dim DBCon As Object = New OleDbConnection
        Dim cmd As OleDbCommand
        Dim rs As OleDbDataReader
        Dim strSQL As String

        Dim Amt As Double
        Dim iInst As Byte

        ' Unlike GetFixedAmountForStudent, this always uses the stored category and never consults
        ' fee adjustments; it only reports which chosen subjects carry a rate.
        CourseCode = GetCourseCodeOfStudent(RegistrationNo)
        Part_Seq_No = GetPartSeqNoOfStudent(RegistrationNo, SessionCode)
        Category = GetCategoryOfStudent(RegistrationNo)
        Gender = GetGenderOfStudent(RegistrationNo)
        EnrollType = getEnrollmentTypeOfStudent(RegistrationNo)

        DBCon.ConnectionString = ConString
        DBCon.open()

        ' The list starts empty and stays empty when no chosen subject has a non-zero rate
        ' anywhere in the range.
        GetSebjectCodesForChargedAmt = ""

        'Takes amount from Subject Charged
        strSQL = "Select SubjectCode From P_SubjectsChoosen " & _
                 "Where Registration_No=" & RegistrationNo & _
                 " And Part_Seq_No=" & Part_Seq_No & _
                    ""
        cmd = New OleDbCommand(strSQL, DBCon)

        rs = cmd.ExecuteReader
        Do While rs.Read
            ' A subject qualifies when any installment in the range has a non-zero rate after the
            ' General fallback. It can match several installments, hence the duplicate check
            ' below.
            For iInst = Installment_NoFrom To Installment_NoTo
                Amt = GetFixedAmountOnSubject(SessionCode, _
                                                    V_TypeCode, _
                                                    Trim(CourseCode), _
                                                    Part_Seq_No, _
                                                    iInst, _
                                                    FH_Code, _
                                                    Trim(Gender), _
                                                    Trim(Category), _
                                                    Trim(EnrollType), _
                                                    rs.GetString(0))
                If Not Amt = 0 Then
                    'you Need Subject Code
                    If Trim(GetSebjectCodesForChargedAmt) = "" Then
                        GetSebjectCodesForChargedAmt = Trim(rs.GetString(0))
                    Else
                        ' Wrapping both the list and the candidate in commas makes the check match
                        ' whole codes. With the list "PHY,CHE", the candidate "CH" searches ",CH,"
                        ' in ",PHY,CHE," and is appended, while "CHE" is found and skipped.
                        If ("," & Trim(GetSebjectCodesForChargedAmt) & ",").IndexOf("," & Trim(rs.GetString(0)) & ",") < 0 Then
                            GetSebjectCodesForChargedAmt = Trim(GetSebjectCodesForChargedAmt) & "," & Trim(rs.GetString(0))
                        End If
                    End If
                End If
            Next
        Loop

        ' The result holds each qualifying subject once, comma-separated without spaces, in the
        ' order the reader returned them.
        DBCon.Close()
    End Function

End Module
