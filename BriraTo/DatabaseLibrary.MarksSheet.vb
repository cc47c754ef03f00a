' Reads single figures from the OleDb database for mark sheets, ledger totals, roll numbers and
' attendance, and each function works on its own. Every function opens a fresh connection from the
' shared ConString, runs one parameterised query (or one per day in a loop), turns the first value
' or row found into a scalar, and closes the connection. Missing rows become sentinel values
' instead of errors: 0, "", -999999, -888888 or G__MARKS_NUL, depending on the function. OleDb
' binds "?" placeholders by position and ignores parameter names, so each Parameters.Add order
' must match the placeholder order in the SQL text.
Imports System.Data.OleDb
Imports ADODB


Partial Module DatabaseLibrary



#Region "Marks Sheet Print And Others Related Functions"

    ''' <summary>
    ''' Sums the bank amounts of IN transactions for one ledger, financial year and head. The same
    ''' shape is reused by the two expense functions below, which change only the summed column and
    ''' TransType.
    ''' </summary>
    Public Function GetTotalIncomeInBank(ByVal LedgerID As String, ByVal FinYearCode As Integer, ByVal TransHead As String) As Double
        Dim con As Object = New OleDbConnection()
        Dim cmd As OleDbCommand
        Dim dTemp As Double

        con.ConnectionString = ConString
        con.open()

        ' FinYearCode is written into the SQL text as a number, so only two placeholders remain,
        ' bound in order: LedgerID first, then Head_ID.
        cmd = New OleDbCommand("Select Sum(AmountBank) From P_LedgerTransaction Where LedgerID=? And TransType='IN' And FinYearCode =" & FinYearCode & " And Head_ID=?", con)
        cmd.Parameters.Add(New OleDbParameter("@LedgerID", Trim(LedgerID)))
        cmd.Parameters.Add(New OleDbParameter("@Head_ID", Trim(TransHead)))
        Try
            dTemp = cmd.ExecuteScalar
        Catch ex As Exception
            ' Sum over no matching rows returns DBNull, and assigning that to a Double throws, so
            ' "no transactions" lands here too and yields 0. A failed query also yields 0.
            dTemp = 0
        End Try
        con.Close()
        GetTotalIncomeInBank = dTemp
    End Function
    ''' <summary>
    ''' Sums the cash amounts of OUT transactions. The lookup keys and the 0 fallback are the same
    ''' as GetTotalIncomeInBank.
    ''' </summary>
    Public Function GetTotalExpenseInCash(ByVal LedgerID As String, ByVal FinYearCode As Integer, ByVal TransHead As String) As Double
        Dim con As Object = New OleDbConnection()
        Dim cmd As OleDbCommand
        Dim dTemp As Double

        con.ConnectionString = ConString
        con.open()
        cmd = New OleDbCommand("Select Sum(AmountCash) From P_LedgerTransaction Where LedgerID=? And TransType='OUT' And FinYearCode =" & FinYearCode & " And Head_ID=?", con)
        cmd.Parameters.Add(New OleDbParameter("@LedgerID", Trim(LedgerID)))
        cmd.Parameters.Add(New OleDbParameter("@Head_ID", Trim(TransHead)))
        Try
            dTemp = cmd.ExecuteScalar
        Catch ex As Exception
            dTemp = 0
        End Try
        con.Close()
        GetTotalExpenseInCash = dTemp
    End Function
    ''' <summary>
    ''' Sums the bank amounts of OUT transactions. It pairs with GetTotalExpenseInCash to give both
    ''' sides of a ledger head's spending.
    ''' </summary>
    Public Function GetTotalExpenseInBank(ByVal LedgerID As String, ByVal FinYearCode As Integer, ByVal TransHead As String) As Double
        Dim con As Object = New OleDbConnection()
        Dim cmd As OleDbCommand
        Dim dTemp As Double

        con.ConnectionString = ConString
        con.open()
        cmd = New OleDbCommand("Select Sum(AmountBank) From P_LedgerTransaction Where LedgerID=? And TransType='OUT' And FinYearCode =" & FinYearCode & " And Head_ID=?", con)
        cmd.Parameters.Add(New OleDbParameter("@LedgerID", Trim(LedgerID)))
        cmd.Parameters.Add(New OleDbParameter("@Head_ID", Trim(TransHead)))
        Try
            dTemp = cmd.ExecuteScalar
        Catch ex As Exception
            dTemp = 0
        End Try
        con.Close()
        GetTotalExpenseInBank = dTemp
    End Function

    ''' <summary>
    ''' Finds the exam's sequence ID from session, exam name, course and part. PartSeqNo goes into
    ''' the SQL text and the other three are bound positionally. When no exam matches, ExecuteScalar
    ''' returns Nothing, which converts to 0 for a Long, so the caller sees 0 either way.
    ''' </summary>
    Public Function GetExamSeqID(ByVal SessionCode As Byte, ByVal ExamName As String, ByVal CourseCode As String, ByVal PartSeqNo As Byte) As Long
        Dim con As Object = New OleDbConnection()
        Dim cmd As OleDbCommand

        con.ConnectionString = ConString
        con.open()
        cmd = New OleDbCommand("Select ExamSeqID From P_Exams Where SessionCode=? And ExamName=? And CourseCode=? And Part_Seq_No=" & PartSeqNo & " ", con)
        cmd.Parameters.Add(New OleDbParameter("@SessionCode", SessionCode))
        cmd.Parameters.Add(New OleDbParameter("@ExamName", Trim(ExamName)))
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(CourseCode)))
        Try
            GetExamSeqID = cmd.ExecuteScalar
        Catch ex As Exception
            ' A query error also returns 0, so callers cannot tell "no such exam" from a failed
            ' lookup.
            GetExamSeqID = 0
        End Try
        con.Close()
    End Function

    ''' <summary>
    ''' Returns obtained marks for one student, exam and subject, and encodes the other cases as
    ''' negative sentinels that callers must test before doing arithmetic. Example: Present "Y" with
    ''' ObtMarks 45 gives 45; Present "N" gives -999999; no row gives -888888.
    ''' </summary>
    Public Function getMarksOfStudent(ByVal RegNo As Long, ByVal ExamSeqID As Long, ByVal SubjectCode As String) As Double
        Dim con As Object = New OleDbConnection()
        Dim cmd As OleDbCommand
        Dim rst As OleDbDataReader
        Dim dbTemp As Double

        con.ConnectionString = ConString
        con.open()
        cmd = New OleDbCommand("Select Present,ObtMarks From P_ExamMarks Where Registration_No=? And ExamSeqID=? And SubjectCode=?", con)
        cmd.Parameters.Add(New OleDbParameter("@Registration_No", RegNo))
        cmd.Parameters.Add(New OleDbParameter("@ExamSeqID", ExamSeqID))
        cmd.Parameters.Add(New OleDbParameter("@SubjectCode", Trim(SubjectCode)))
        ' The Try has only a Finally, so the connection is closed even when reading fails, but the
        ' exception still reaches the caller.
        Try
        rst = cmd.ExecuteReader
        If rst.Read Then
            ' The comparison is exact, so any Present value other than "Y", including lowercase
            ' "y", is treated as absent. A null Present makes GetString throw.
            If rst.GetString(0) = "Y" Then
                dbTemp = rst.GetDouble(1)
            Else
                dbTemp = -999999    'represents A
            End If
        Else
            dbTemp = -888888    'represents Not taken exam
        End If
        cmd = Nothing
        rst = Nothing
        getMarksOfStudent = dbTemp
        Finally
            con.Close()
        End Try
    End Function
    ''' <summary>
    ''' Reads the stored external marks for one paper from P_MarksOnMarksSheet, keyed on six values.
    ''' It returns G__MARKS_NUL when no row exists. Unlike most lookups here, SubjectCode is bound
    ''' without Trim, so it must match the stored text exactly.
    ''' </summary>
    Public Function getMarksExtOfStudent(ByVal SessionCode As Byte, ByVal RegNo As Long, ByVal PartSeqNo As Byte, ByVal SemesterNo As Byte, ByVal SubjectCode As String, ByVal PaperNo As Byte) As Short
        Dim con As Object = New OleDbConnection()
        Dim cmd As OleDbCommand
        Dim rst As OleDbDataReader
        Dim ShTemp As Short

        con.ConnectionString = ConString
        con.open()
        cmd = New OleDbCommand("Select ExtObtMarks From P_MarksOnMarksSheet Where SessionCode=? And RegNo=? And PartSeqNo=? And SemesterNo=? And SubjectCode=? And PaperNo=?", con)
        cmd.Parameters.Add(New OleDbParameter("@SessionCode", SessionCode))
        cmd.Parameters.Add(New OleDbParameter("@RegNo", RegNo))
        cmd.Parameters.Add(New OleDbParameter("@PartSeqNo", PartSeqNo))
        cmd.Parameters.Add(New OleDbParameter("@SemesterNo", SemesterNo))
        cmd.Parameters.Add(New OleDbParameter("@SubjectCode", SubjectCode))
        cmd.Parameters.Add(New OleDbParameter("@PaperNo", PaperNo))
        rst = cmd.ExecuteReader
        If rst.Read Then
            ' GetInt16 needs the column to hold a 16-bit integer. A null value makes it throw
            ' rather than fall back to G__MARKS_NUL.
            ShTemp = rst.GetInt16(0)
        Else
            ShTemp = G__MARKS_NUL    'represents Not taken exam
        End If
        cmd = Nothing
        rst = Nothing
        getMarksExtOfStudent = ShTemp
        con.Close()
    End Function

    ''' <summary>
    ''' The internal-marks counterpart of getMarksExtOfStudent, with the same keys and the same
    ''' G__MARKS_NUL result when no row exists.
    ''' </summary>
    Public Function getMarksIntOfStudent(ByVal SessionCode As Byte, ByVal RegNo As Long, ByVal PartSeqNo As Byte, ByVal SemesterNo As Byte, ByVal SubjectCode As String, ByVal PaperNo As Byte) As Short
        Dim con As Object = New OleDbConnection()
        Dim cmd As OleDbCommand
        Dim rst As OleDbDataReader
        Dim ShTemp As Short

        con.ConnectionString = ConString
        con.open()
        cmd = New OleDbCommand("Select IntObtMarks From P_MarksOnMarksSheet Where SessionCode=? And RegNo=? And PartSeqNo=? And SemesterNo=? And SubjectCode=? And PaperNo=?", con)
        cmd.Parameters.Add(New OleDbParameter("@SessionCode", SessionCode))
        cmd.Parameters.Add(New OleDbParameter("@RegNo", RegNo))
        cmd.Parameters.Add(New OleDbParameter("@PartSeqNo", PartSeqNo))
        cmd.Parameters.Add(New OleDbParameter("@SemesterNo", SemesterNo))
        cmd.Parameters.Add(New OleDbParameter("@SubjectCode", SubjectCode))
        cmd.Parameters.Add(New OleDbParameter("@PaperNo", PaperNo))
        rst = cmd.ExecuteReader
        If rst.Read Then
            ShTemp = rst.GetInt16(0)
        Else
            ShTemp = G__MARKS_NUL    'represents Not taken exam
        End If
        cmd = Nothing
        rst = Nothing
        getMarksIntOfStudent = ShTemp
        con.Close()
    End Function
    ''' <summary>
    ''' Returns True when at least one row links the student, part, semester and subject in
    ''' P_SubjectsChoosen. It checks only that a row exists, not what the row contains.
    ''' </summary>
    Public Function IsSubjectChoosen(ByVal RegNo As Long, ByVal PartSeqNo As Byte, ByVal SemesterNo As Byte, ByVal SubjectCode As String) As Boolean
        Dim con As Object = New OleDbConnection()
        Dim cmd As OleDbCommand
        Dim rst As OleDbDataReader
        Dim bTemp As Boolean

        con.ConnectionString = ConString
        con.open()
        cmd = New OleDbCommand("Select SubjectCode From P_SubjectsChoosen Where Registration_No=? And Part_Seq_No=? And SemesterNo=? And SubjectCode=?", con)
        cmd.Parameters.Add(New OleDbParameter("@Registration_No", RegNo))
        cmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
        cmd.Parameters.Add(New OleDbParameter("@SemesterNo", SemesterNo))
        cmd.Parameters.Add(New OleDbParameter("@SubjectCode", Trim(SubjectCode)))
        rst = cmd.ExecuteReader
        If rst.Read Then
            bTemp = True
        Else
            bTemp = False
        End If
        cmd = Nothing
        rst = Nothing
        IsSubjectChoosen = bTemp
        con.Close()
    End Function

    ''' <summary>
    ''' Returns the maximum marks for a subject in an exam, or 0 when the subject is not set up for
    ''' that exam. Callers dividing by this value get 0 back for unknown subjects.
    ''' </summary>
    Public Function GetMaxMarks(ByVal ExamSeqID As Long, ByVal SubjectCode As String) As Double
        Dim con As Object = New OleDbConnection()
        Dim cmd As OleDbCommand
        Dim rst As OleDbDataReader
        Dim dbTemp As Double

        con.ConnectionString = ConString
        con.open()
        cmd = New OleDbCommand("Select MaxMarks From P_ExamSubjects Where ExamSeqID=? And SubjectCode=?", con)
        cmd.Parameters.Add(New OleDbParameter("@ExamSeqID", ExamSeqID))
        cmd.Parameters.Add(New OleDbParameter("@SubjectCode", Trim(SubjectCode)))
        rst = cmd.ExecuteReader
        If rst.Read Then
            dbTemp = rst.GetDouble(0)
        Else
            dbTemp = 0
        End If
        cmd = Nothing
        rst = Nothing
        GetMaxMarks = dbTemp
        con.Close()
    End Function

    ''' <summary>
    ''' Looks up the roll number in two stages. First it tries P_RollNumbers by registration, part
    ''' and semester, and then falls back to P_MarksSheetInfo by registration and part only.
    ''' SemesterNo defaults to 0, so callers for non-semester courses can omit it.
    ''' </summary>
    Public Function getRollNoOfStudent(ByVal RegNo As Long, ByVal PartSeqNo As Byte, Optional ByVal SemesterNo As Byte = 0) As String
        Dim con As Object = New OleDbConnection()
        Dim cmd As OleDbCommand
        Dim rst As OleDbDataReader
        Dim RollNo As String

        con.ConnectionString = ConString
        con.open()
        RollNo = ""
        cmd = New OleDbCommand("Select RollNumber From P_RollNumbers Where RegNo=? And PartSeqNo=? And SemesterNo=?", con)
        cmd.Parameters.Add(New OleDbParameter("@RegNo", RegNo))
        cmd.Parameters.Add(New OleDbParameter("@PartSeqNo", PartSeqNo))
        cmd.Parameters.Add(New OleDbParameter("@SemesterNo", SemesterNo))
        rst = cmd.ExecuteReader
        If rst.Read Then
            RollNo = rst.GetString(0)
        Else
            ' The first reader must be closed before the second command runs, because an OleDb
            ' connection cannot execute a new command while a data reader on it is still open.
            rst.Close()
            cmd = Nothing
            rst = Nothing
            cmd = New OleDbCommand("Select RollNumber From P_MarksSheetInfo Where Registration_No=? And Part_Seq_No=?", con)
            cmd.Parameters.Add(New OleDbParameter("@Registration_No", RegNo))
            cmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
            rst = cmd.ExecuteReader
            If rst.Read Then
                RollNo = rst.GetString(0)
            Else
                ' When neither table has a row, the caller gets an empty string, not Nothing.
                RollNo = ""
            End If
        End If
        cmd = Nothing
        rst = Nothing
        getRollNoOfStudent = RollNo
        con.Close()
    End Function
    ''' <summary>
    ''' Despite the Boolean-sounding name, returns the raw IsSemesterSys text from P_Course, or ""
    ''' when the course code is not found. Callers must compare the text themselves.
    ''' </summary>
    Public Function IsSemesterSystem(ByVal CourseCode As String) As String
        Dim con As Object = New OleDbConnection()
        Dim cmd As OleDbCommand
        Dim rst As OleDbDataReader
        Dim sTemp As String

        con.ConnectionString = ConString
        con.open()
        cmd = New OleDbCommand("Select IsSemesterSys From P_Course Where CourseCode=?", con)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(CourseCode)))
        rst = cmd.ExecuteReader
        If rst.Read Then
            sTemp = rst.GetString(0)
        Else
            sTemp = ""
        End If
        cmd = Nothing
        rst = Nothing
        IsSemesterSystem = sTemp
        con.Close()
    End Function
    ''' <summary>
    ''' Returns the Status text from P_Student, or "" when the registration number is unknown.
    ''' </summary>
    Public Function getStatusOfStudent(ByVal RegNo As Long) As String
        Dim con As Object = New OleDbConnection()
        Dim cmd As OleDbCommand
        Dim rst As OleDbDataReader
        Dim sTemp As String

        con.ConnectionString = ConString
        con.open()
        cmd = New OleDbCommand("Select Status From P_Student Where Registration_No=?", con)
        cmd.Parameters.Add(New OleDbParameter("@Registration_No", RegNo))
        rst = cmd.ExecuteReader
        If rst.Read Then
            sTemp = rst.GetString(0)
        Else
            sTemp = ""
        End If
        cmd = Nothing
        rst = Nothing
        getStatusOfStudent = sTemp
        con.Close()
    End Function
    ''' <summary>
    ''' Returns the EnrollmentType text from P_Student, or "" when no student matches.
    ''' </summary>
    Public Function getEnrollmentTypeOfStudent(ByVal RegNo As Long) As String
        Dim con As Object = New OleDbConnection()
        Dim cmd As OleDbCommand
        Dim rst As OleDbDataReader
        Dim sTemp As String

        con.ConnectionString = ConString
        con.open()
        cmd = New OleDbCommand("Select EnrollmentType From P_Student Where Registration_No=?", con)
        cmd.Parameters.Add(New OleDbParameter("@Registration_No", RegNo))
        rst = cmd.ExecuteReader
        If rst.Read Then
            sTemp = rst.GetString(0)
        Else
            sTemp = ""
        End If
        cmd = Nothing
        rst = Nothing
        getEnrollmentTypeOfStudent = sTemp
        con.Close()
    End Function

    '######################################################################################################################
    Public Function GetTotalAttendanceDays(ByVal Session As Byte, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal CourseCode As String, ByVal PartSeqNo As Byte, ByVal Section As String) As Integer
        ' Counts the days from dtFrom to dtTo, both inclusive, on which at least one student with
        ' Status 'Continue' in the given session, course, part and section has an attendance
        ' entry. Example: a range of 1 to 3 with entries on days 1 and 3 gives 2. If dtFrom is
        ' later than dtTo, the loop never runs and the result is 0.
        Dim con As Object
        Dim cmd As OleDbCommand
        Dim dtTemp As Date
        Dim Count, iTemp As Integer

        con = New OleDbConnection()
        con.ConnectionString = ConString
        con.Open()
        Count = 0
        dtTemp = dtFrom
        Do While dtTemp <= dtTo
            ' One query runs per calendar day, so a long range means one round trip per day on the
            ' single connection opened above.
            cmd = New OleDbCommand("Select Count(*) From P_DailyAttendanceEntry Where  AttendanceDate=? And RegNo In( Select P_Student.Registration_No From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=? And CourseCode=? And Part_Seq_No=? And PartSection=? And Status='Continue')", con)
            ' The date is sent as a "dd-MMM-yyyy" string, so matching depends on the provider
            ' converting that text to the stored date.
            cmd.Parameters.Add(New OleDbParameter("@AttendanceDate", Format(dtTemp, "dd-MMM-yyyy")))
            cmd.Parameters.Add(New OleDbParameter("@SessionCode", Session))
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(CourseCode)))
            cmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
            cmd.Parameters.Add(New OleDbParameter("@PartSection", Trim(Section)))
            ' Count(*) always returns a number, never DBNull, so this assignment does not need the
            ' Try/Catch used by the ledger totals.
            iTemp = cmd.ExecuteScalar
            ' A fresh command is built and disposed on every pass, so parameters never pile up
            ' across days.
            cmd.Dispose()
            If iTemp > 0 Then
                Count += 1
            End If
            dtTemp = dtTemp.AddDays(1)
        Loop
        con.Close()
        GetTotalAttendanceDays = Count
    End Function
    ''' <summary>
    ''' Treats a student as present on a date whenever any P_DailyAttendanceEntry row exists for
    ''' that registration number and date. There is no separate present/absent column involved.
    ''' </summary>
    Public Function IsStudentPresent(ByVal RegNo As Long, ByVal dtDate As Date) As Boolean
        Dim con As Object = New OleDbConnection()
        Dim cmd As OleDbCommand
        Dim rst As OleDbDataReader
        Dim bTemp As Boolean

        con.ConnectionString = ConString
        con.open()
        cmd = New OleDbCommand("Select RegNo From P_DailyAttendanceEntry Where  AttendanceDate=? And RegNo=?", con)
        cmd.Parameters.Add(New OleDbParameter("@AttendanceDate", Format(dtDate, "dd-MMM-yyyy")))
        cmd.Parameters.Add(New OleDbParameter("@RegNo", RegNo))
        rst = cmd.ExecuteReader
        If rst.Read Then
            bTemp = True
        Else
            bTemp = False
        End If
        IsStudentPresent = bTemp
        con.Close()
    End Function

    ''' <summary>
    ''' Counts the student's attendance rows between dtFrom and dtTo inclusive. It counts rows
    ''' rather than distinct dates, so two entries on one date add 2.
    ''' </summary>
    Public Function getTotPresenceOfStudent(ByVal RegNo As Long, ByVal dtFrom As Date, ByVal dtTo As Date) As Integer
        Dim con As Object = New OleDbConnection()
        Dim cmd As OleDbCommand
        Dim iTemp As Integer

        con.ConnectionString = ConString
        con.open()
        cmd = New OleDbCommand("Select Count(*) From P_DailyAttendanceEntry Where  AttendanceDate >=? And AttendanceDate <=? And RegNo=?", con)
        cmd.Parameters.Add(New OleDbParameter("@AttendanceDate", Format(dtFrom, "dd-MMM-yyyy")))
        ' Both date parameters share a name, which does no harm because OleDb binds by position:
        ' from-date first, then to-date, then RegNo.
        cmd.Parameters.Add(New OleDbParameter("@AttendanceDate", Format(dtTo, "dd-MMM-yyyy")))
        cmd.Parameters.Add(New OleDbParameter("@RegNo", RegNo))
        iTemp = cmd.ExecuteScalar
        cmd.Dispose()
        getTotPresenceOfStudent = iTemp
        con.Close()
    End Function

#End Region

End Module
