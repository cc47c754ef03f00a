' Wraps OleDb access to the student and fee tables: each routine opens its own connection from
' ConString, runs one or more SQL statements, and closes the connection before returning. Two
' routines empty groups of tables inside a single transaction and report the outcome with message
' boxes. The rest read one value, such as a part sequence number, a student field or a head count,
' and mostly turn a failed query into 0 or an empty string. GetCurrentTimeStamp builds on
' GetServerDateTime. ConString has to be set before any of them runs.
Option Strict Off
Option Explicit On 
Imports System.Data.OleDb


Partial Module DatabaseLibrary

    ''' <summary>
    ''' Shared connection string that every routine reads for its fresh OleDbConnection; it is
    ''' Nothing until assigned.
    ''' </summary>
    Public ConString As String

    Public Sub ClearFeeTransaction()
        ' Declared as Object, so Open, BeginTransaction and Close are bound at run time, which
        ' Option Strict Off permits; every routine here uses the same pattern.
        Dim DBCon As Object
        Dim Xcommand As OleDbCommand
        DBCon = New OleDbConnection
        DBCon.ConnectionString = ConString
        ' Open and BeginTransaction sit outside the Try, so a failure to connect or to start the
        ' transaction reaches the caller without any message box.
        DBCon.open()
        Dim TR As OleDbTransaction
        TR = DBCon.BeginTransaction
        Try
            ' Detail tables are emptied before their voucher tables, and all seven deletes run
            ' under TR, so an error at any step undoes the earlier deletes and no table is left
            ' half cleared.
            Xcommand = New OleDbCommand("Delete From P_FeeVoucherDetails", DBCon)
            Xcommand.Transaction = TR
            Xcommand.ExecuteNonQuery()
            Xcommand = Nothing
            Xcommand = New OleDbCommand("Delete From P_FeeVoucher", DBCon)
            Xcommand.Transaction = TR
            Xcommand.ExecuteNonQuery()
            Xcommand = Nothing
            Xcommand = New OleDbCommand("Delete From P_FormSale", DBCon)
            Xcommand.Transaction = TR
            Xcommand.ExecuteNonQuery()
            Xcommand = Nothing
            Xcommand = New OleDbCommand("Delete From P_ReceiptVoucherDetails", DBCon)
            Xcommand.Transaction = TR
            Xcommand.ExecuteNonQuery()
            Xcommand = Nothing
            Xcommand = New OleDbCommand("Delete From P_ReceiptVoucher", DBCon)
            Xcommand.Transaction = TR
            Xcommand.ExecuteNonQuery()
            Xcommand = Nothing
            Xcommand = New OleDbCommand("Delete From P_RefundAgainstDetails", DBCon)
            Xcommand.Transaction = TR
            Xcommand.ExecuteNonQuery()
            Xcommand = Nothing
            Xcommand = New OleDbCommand("Delete From P_RefundVoucher", DBCon)
            Xcommand.Transaction = TR
            Xcommand.ExecuteNonQuery()
            Xcommand = Nothing
            ' Reached only when every delete has succeeded; the success message is shown after the
            ' commit.
            TR.Commit()
            MsgBox("All Fee Transactions Deleted Successfuly.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message)
            MsgBox("Deletion Error. Transaction Not Accepted.", MsgBoxStyle.Critical)
            ' Both dialogs appear before the rollback, so the earlier deletes stay pending while
            ' the user reads them.
            TR.Rollback()
        Finally
            ' Runs on both the commit and the rollback path.
            DBCon.Close()
        End Try
    End Sub

    Public Sub ClearAllInstallmentSetting()
        Dim DBCon As Object
        Dim Xcommand As OleDbCommand
        DBCon = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()
        Dim TR As OleDbTransaction
        TR = DBCon.BeginTransaction
        Try
            ' Same single-transaction pattern as ClearFeeTransaction, over the two installment
            ' tables: either both are emptied or neither is.
            Xcommand = New OleDbCommand("Delete From P_AmountInFH", DBCon)
            Xcommand.Transaction = TR
            Xcommand.ExecuteNonQuery()
            Xcommand = Nothing
            Xcommand = New OleDbCommand("Delete From P_AmountOnSubject", DBCon)
            Xcommand.Transaction = TR
            Xcommand.ExecuteNonQuery()
            Xcommand = Nothing
            TR.Commit()
            MsgBox("All Installment Setting Deleted Successfuly.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message)
            MsgBox("Deletion Error. Transaction Not Accepted.", MsgBoxStyle.Critical)
            TR.Rollback()
        Finally
            DBCon.Close()
        End Try
    End Sub

    Public Function GetCurrentTimeStamp() As Date
        Dim SD As Date = GetServerDateTime()
        ' Takes the calendar day from G__CUR_DATE and the clock time from the server, e.g. a
        ' server reading of 14:05:30.250 yields G__CUR_DATE's day at 14:05:30.250.
        Return New Date(G__CUR_DATE.Year, G__CUR_DATE.Month, G__CUR_DATE.Day, SD.Hour, SD.Minute, SD.Second, SD.Millisecond)
    End Function

    Public Function GetServerDateTime() As Date
        Dim DBCon As Object
        Dim DBComm As OleDbCommand
        DBCon = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()
        Dim sDT As Date
        Try
            ' GetDate() is evaluated by the database server, so the time follows the server clock
            ' rather than this machine's; ExecuteScalar keeps the first column of the first row
            ' only.
            DBComm = New OleDbCommand("Select GetDate() From P_Duel", DBCon)
            sDT = DBComm.ExecuteScalar
        Finally
            DBCon.Close()
        End Try
        Return sDT
    End Function

    Public Function GetPartSeqNo(ByVal Part As String) As Byte
        Dim DBCon As Object
        Dim Xcommand As OleDbCommand
        Dim DR As OleDbDataReader
        DBCon = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()
        Xcommand = New OleDbCommand("Select Part_Seq_No From P_Course_Part Where Part=?", DBCon)
        ' The part name is trimmed and bound to the ? placeholder as a parameter rather than
        ' pasted into the SQL.
        Xcommand.Parameters.Add(New OleDbParameter("@Part", Trim(Part)))
        Try
            DR = Xcommand.ExecuteReader
            If DR.Read Then
                ' Only the first matching row is read; GetByte needs the column to hold a byte
                ' value, and any other stored type throws, which reaches the caller after Finally
                ' runs.
                GetPartSeqNo = DR.GetByte(0)
            Else
                GetPartSeqNo = 0
            End If
            Xcommand = Nothing
            DR = Nothing
        Finally
            ' Closing the connection also closes any reader still open on it.
            DBCon.Close()
        End Try
    End Function

    Public Function GetPartSeqNo(ByVal CourseCode As String, ByVal Part As String) As Byte
        Dim DBCon As Object
        Dim Xcommand As OleDbCommand
        DBCon = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()
        ' OleDb binds ? placeholders by position, not by the @ names, so the Add calls must stay
        ' in the order CourseCode, then Part, as they appear in the SQL.
        Xcommand = New OleDbCommand("Select Part_Seq_No From P_Course_Part Where CourseCode=? And Part=?", DBCon)
        Xcommand.Parameters.Add(New OleDbParameter("@CourseCode", Trim(CourseCode)))
        Xcommand.Parameters.Add(New OleDbParameter("@Part", Trim(Part)))
        Try
            ' No matching row gives Nothing, which converts to 0; a null value, a value above 255
            ' or a query error reaches the Catch and also yields 0.
            GetPartSeqNo = Xcommand.ExecuteScalar
        Catch ex As Exception
            GetPartSeqNo = 0
        End Try
        DBCon.Close()
    End Function

    Public Function GetPart(ByVal PartSeqNo As Byte) As String
        Dim DBCon As Object
        Dim Xcommand As OleDbCommand
        Dim DR As OleDbDataReader
        DBCon = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()
        ' The Byte is pasted into the SQL as a literal, e.g. PartSeqNo 3 gives "Where
        ' Part_Seq_No=3 "; there is no Try, so a query error goes to the caller.
        Xcommand = New OleDbCommand("Select Part From P_Course_Part Where Part_Seq_No=" & PartSeqNo & " ", DBCon)
        DR = Xcommand.ExecuteReader
        If DR.Read Then
            ' GetString needs a text column; an empty string is returned when no row matches.
            GetPart = DR.GetString(0)
        Else
            GetPart = ""
        End If
        Xcommand = Nothing
        DR = Nothing
        DBCon.Close()
    End Function

    Public Function GetPart(ByVal CourseCode As String, ByVal PartSeqNo As Byte) As String
        Dim DBCon As Object
        Dim Xcommand As OleDbCommand
        DBCon = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()
        ' Mixes a literal and a placeholder: only CourseCode is bound as a parameter, so there is
        ' exactly one Add call.
        Xcommand = New OleDbCommand("Select Part From P_Course_Part Where CourseCode=? And Part_Seq_No=" & PartSeqNo & " ", DBCon)
        Xcommand.Parameters.Add(New OleDbParameter("@CourseCode", Trim(CourseCode)))
        Try
            ' With no matching row ExecuteScalar returns Nothing, which passes through the String
            ' conversion unchanged, so a caller can receive Nothing as well as "" from the Catch.
            GetPart = Xcommand.ExecuteScalar
        Catch ex As Exception
            GetPart = ""
        End Try
        DBCon.Close()
    End Function

    Public Function GetCourseCodeOfStudent(ByVal Registration_No As Long) As String
        Dim DBCon As Object
        Dim Xcommand As OleDbCommand
        DBCon = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()
        ' Registration_No is a Long, so the concatenation contributes only digits, e.g. 1042 gives
        ' "Where Registration_No=1042 ".
        Xcommand = New OleDbCommand("Select CourseCode From P_Student Where Registration_No=" & Registration_No & " ", DBCon)
        Try
            ' Any query or conversion error is turned into ""; a missing student yields Nothing,
            ' as in GetPart.
            GetCourseCodeOfStudent = Xcommand.ExecuteScalar
        Catch ex As Exception
            GetCourseCodeOfStudent = ""
        End Try
        DBCon.close()
    End Function

    Public Function GetGenderOfStudent(ByVal Registration_No As Long) As String
        Dim DBCon As Object
        Dim Xcommand As OleDbCommand
        DBCon = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()
        ' Same lookup as GetCourseCodeOfStudent, reading Gender instead.
        Xcommand = New OleDbCommand("Select Gender From P_Student Where Registration_No=" & Registration_No & " ", DBCon)
        Try
            GetGenderOfStudent = Xcommand.ExecuteScalar
        Catch ex As Exception
            GetGenderOfStudent = ""
        End Try
        DBCon.close()
    End Function

    Public Function GetCategoryOfStudent(ByVal Registration_No As Long) As String
        Dim DBCon As Object
        Dim Xcommand As OleDbCommand
        DBCon = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()
        ' Same lookup as GetCourseCodeOfStudent, reading Category instead.
        Xcommand = New OleDbCommand("Select Category From P_Student Where Registration_No=" & Registration_No & " ", DBCon)
        Try
            GetCategoryOfStudent = Xcommand.ExecuteScalar
        Catch ex As Exception
            GetCategoryOfStudent = ""
        End Try
        DBCon.close()
    End Function

    Public Function GetStudentNameToReg(ByVal lbgRegistrationNo As Long) As String
        Dim DBCon As Object
        Dim Xcommand As OleDbCommand
        DBCon = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()
        ' Same lookup again, reading StudentName for the given registration number.
        Xcommand = New OleDbCommand("Select StudentName From P_Student Where Registration_No=" & lbgRegistrationNo & " ", DBCon)
        Try
            GetStudentNameToReg = Xcommand.ExecuteScalar
        Catch ex As Exception
            GetStudentNameToReg = ""
        End Try
        DBCon.Close()
    End Function

    Public Function GetNoOfStudentsInCategoryInSession(ByVal Category As String, ByVal Gender As String, ByVal SessionCode As Byte, ByVal CourseCode As String, ByVal PartSeqNo As Byte, ByVal StudentStatus As String) As Integer
        Dim DBCon As Object
        Dim Xcommand As OleDbCommand
        DBCon = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()
        ' The status is trimmed before comparing, so " Fail " matches; any value other than
        ' Continue or Fail falls to the Else branch, whose query is identical to the Continue one.
        If Trim(StudentStatus) = "Continue" Then
            Xcommand = New OleDbCommand("Select Count(Category) From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=" & SessionCode & " And Status='Continue' And CourseCode=? And Part_Seq_No=" & PartSeqNo & " And Category=? And Gender=?", DBCon)
        ElseIf Trim(StudentStatus) = "Fail" Then
            ' Ignores SessionCode and each row's own part, and keeps students whose highest
            ' Part_Seq_No across all their P_StudentInPart rows equals PartSeqNo, e.g. a student
            ' with parts 1 and 2 is counted for PartSeqNo 2 only.
            Xcommand = New OleDbCommand("Select Count(Category) From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No And Status='Fail' And CourseCode=? And (Select Max(Part_Seq_No) From P_StudentInPart Where Registration_No=P_Student.Registration_No)=" & PartSeqNo & " And Category=? And Gender=?", DBCon)
        Else
            Xcommand = New OleDbCommand("Select Count(Category) From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=" & SessionCode & " And Status='Continue' And CourseCode=? And Part_Seq_No=" & PartSeqNo & " And Category=? And Gender=?", DBCon)
        End If
        ' All three queries place their placeholders as CourseCode, Category, Gender, so this one
        ' Add order serves every branch.
        Xcommand.Parameters.Add(New OleDbParameter("@CourseCode", Trim(CourseCode)))
        Xcommand.Parameters.Add(New OleDbParameter("@Category", Trim(Category)))
        Xcommand.Parameters.Add(New OleDbParameter("@Gender", Trim(Gender)))
        Try
            ' Count works on joined rows, not distinct students: in the Fail branch a student with
            ' two Fail rows adds 2. Any error gives 0.
            GetNoOfStudentsInCategoryInSession = Xcommand.ExecuteScalar
        Catch ex As Exception
            GetNoOfStudentsInCategoryInSession = 0
        End Try
        DBCon.Close()
    End Function

    Public Function GetNoOfStudentsOfGenderInSession(ByVal Gender As String, ByVal SessionCode As Byte, ByVal CourseCode As String, ByVal PartSeqNo As Byte) As Integer
        Dim DBCon As Object
        Dim Xcommand As OleDbCommand
        DBCon = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()
        ' Counts only Status 'Continue' rows in the given session, course and part, with the same
        ' positional order CourseCode, then Gender.
        Xcommand = New OleDbCommand("Select Count(Gender) From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=" & SessionCode & " And Status='Continue' And CourseCode=? And Part_Seq_No=" & PartSeqNo & " And Gender=?", DBCon)
        Xcommand.Parameters.Add(New OleDbParameter("@CourseCode", Trim(CourseCode)))
        Xcommand.Parameters.Add(New OleDbParameter("@Gender", Trim(Gender)))
        Try
            GetNoOfStudentsOfGenderInSession = Xcommand.ExecuteScalar
        Catch ex As Exception
            GetNoOfStudentsOfGenderInSession = 0
        End Try
        DBCon.Close()
    End Function

    Public Function GetNoOfStudentsOfSubjectInSession(ByVal SubjectCode As String, ByVal Gender As String, ByVal SessionCode As Byte, ByVal CourseCode As String, ByVal PartSeqNo As Byte, ByVal StudentStatus As String) As Integer
        Dim DBCon As Object
        Dim Xcommand As OleDbCommand
        DBCon = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()
        If Trim(StudentStatus) = "Continue" Then
            ' P_SubjectsChoosen is joined on Registration_No alone, so each matching subject row
            ' is counted once for every part row of that student that passes the filters.
            Xcommand = New OleDbCommand("Select Count(SubjectCode) From P_Student,P_StudentInPart,P_SubjectsChoosen Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.Registration_No=P_SubjectsChoosen.Registration_No And P_StudentInPart.SessionCode=" & SessionCode & " And Status='Continue' And CourseCode=? And P_StudentInPart.Part_Seq_No=" & PartSeqNo & " And SubjectCode=? And Gender=?", DBCon)
        ElseIf Trim(StudentStatus) = "Fail" Then
            ' Same highest-part rule as the Fail branch of GetNoOfStudentsInCategoryInSession,
            ' again with SessionCode unused.
            Xcommand = New OleDbCommand("Select Count(SubjectCode) From P_Student,P_StudentInPart,P_SubjectsChoosen Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.Registration_No=P_SubjectsChoosen.Registration_No And Status='Fail' And CourseCode=? And (Select Max(Part_Seq_No) From P_StudentInPart Where Registration_No=P_Student.Registration_No)=" & PartSeqNo & " And SubjectCode=? And Gender=?", DBCon)
        Else
            Xcommand = New OleDbCommand("Select Count(SubjectCode) From P_Student,P_StudentInPart,P_SubjectsChoosen Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.Registration_No=P_SubjectsChoosen.Registration_No And P_StudentInPart.SessionCode=" & SessionCode & " And Status='Continue' And CourseCode=? And P_StudentInPart.Part_Seq_No=" & PartSeqNo & " And SubjectCode=? And Gender=?", DBCon)
        End If
        Xcommand.Parameters.Add(New OleDbParameter("@CourseCode", Trim(CourseCode)))
        Xcommand.Parameters.Add(New OleDbParameter("@SubjectCode", Trim(SubjectCode)))
        Xcommand.Parameters.Add(New OleDbParameter("@Gender", Trim(Gender)))
        Try
            GetNoOfStudentsOfSubjectInSession = Xcommand.ExecuteScalar
        Catch ex As Exception
            GetNoOfStudentsOfSubjectInSession = 0
            ' Unlike the other counting routines, this one also shows the error text to the user
            ' before returning 0.
            MsgBox(ex.Message)
        End Try
        DBCon.Close()
    End Function

End Module
