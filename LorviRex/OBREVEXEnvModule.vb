Imports IntactTools
Imports System.Drawing
Imports System.IO
Imports System.Data.OleDb

''' <summary>
''' Shared global state and database helpers. _ConString must be set by SetConnectionString before
''' any query helper runs, because each helper opens its own OleDbConnection from it. The license
''' and company globals are filled by SetLicenseEnv.
''' </summary>
Module OBREVEXEnvModule

    ''' <summary>
    ''' The connection string read from ConnectionString.Txt. Each lookup function below builds a
    ''' fresh connection from this value on every call.
    ''' </summary>
    Public _ConString As String

    Public _G__CUR_SESSIONCODE As String
    Public _G__CUR_SESSIONDESC As String
    Public _G__CURRENT_UID As String
    Public _G__CURRENT_UNAME As String
    Public _G__CURRENT_UTYPE As String
    Public _G__CUR_DATE As Date
    Public _G__ADMIN_LOCK_DATE As Date


    ''' <summary>
    ''' Company name and address lines, decrypted from License.int by SetLicenseEnv.
    ''' </summary>
    Public _G__COMPANYNAME As String
    Public _G__COMPANYADDRESSLINE1 As String
    Public _G__COMPANYADDRESSLINE2 As String

    ''' <summary>
    ''' License limits and dates, decrypted from License.int. They keep their default values if
    ''' SetLicenseEnv fails before reaching them.
    ''' </summary>
    Public _G__NOOFUSERS As Integer
    Public _G__EXPDATE As Date
    Public _G__ISDEMOSTR As String
    Public _G__CREATEDATE As Date
    Public _G__CREATEHOUR As Integer
    Public Const _GC__PRODUCTCODE As String = "OSy-v1.0"
    Public _G__PRODUCTCODE As String
    Public _G__LICENSENUMBER As String

    ''' <summary>
    ''' Negative sentinel mark values. _G__MARKS_NUL (-8888) is what _getMarksExtOfStudent and
    ''' _getMarksIntOfStudent return when no marks row matches, so callers can tell "no record"
    ''' apart from a real zero.
    ''' </summary>
    Public Const _G__MARKS_ABS As Int16 = -9999
    Public Const _G__MARKS_NUL As Int16 = -8888

    Public IntactTool As New IntactTools.IntactTools

    ''' <summary>
    ''' Reads License.int from the application folder as a fixed sequence of encrypted fields and
    ''' decrypts each one with _Decrypt_v1_1. The order of the Input calls is the file layout
    ''' itself: adding, removing or reordering a call shifts every later field into the wrong
    ''' variable. Any failure shows a message box, and globals not yet assigned keep their previous
    ''' values. This includes a missing file, a field that doesn't parse as an integer, or an
    ''' impossible date.
    ''' </summary>
    Public Sub SetLicenseEnv()
        Try
            ' Buffer that each Input call overwrites with the next field of the file.
            Dim ORGN As String = "                                      "
            Dim FNo As Int16 = FreeFile()
            FileOpen(FNo, My.Application.Info.DirectoryPath & "\License.int", OpenMode.Input)
            Input(FNo, ORGN)
            _G__PRODUCTCODE = _Decrypt_v1_1(Trim(ORGN))

            Input(FNo, ORGN)
            _G__COMPANYNAME = _Decrypt_v1_1(Trim(ORGN))

            Input(FNo, ORGN)
            _G__LICENSENUMBER = _Decrypt_v1_1(Trim(ORGN))

            Dim EXPDAY As Integer
            Input(FNo, ORGN)
            EXPDAY = Integer.Parse(_Decrypt_v1_1(Trim(ORGN)))
            ' The field read here is discarded; the next Input overwrites it and supplies
            ' CREATEDAY.
            Input(FNo, ORGN)
            Input(FNo, ORGN)

            Dim CREATEDAY As Integer
            CREATEDAY = Integer.Parse(_Decrypt_v1_1(Trim(ORGN)))

            Input(FNo, ORGN)
            _G__COMPANYADDRESSLINE1 = _Decrypt_v1_1(Trim(ORGN))

            Dim EXPMONTH As Integer
            Input(FNo, ORGN)
            EXPMONTH = Integer.Parse(_Decrypt_v1_1(Trim(ORGN)))

            Dim CREATEHOUR As Integer
            Input(FNo, ORGN)
            CREATEHOUR = Integer.Parse(_Decrypt_v1_1(Trim(ORGN)))

            Dim CREATEMONTH As Integer
            Input(FNo, ORGN)
            CREATEMONTH = Integer.Parse(_Decrypt_v1_1(Trim(ORGN)))

            Dim EXPYEAR As Integer
            Input(FNo, ORGN)
            EXPYEAR = Integer.Parse(_Decrypt_v1_1(Trim(ORGN)))

            Dim CREATEYEAR As Integer
            Input(FNo, ORGN)
            ' The demo label depends on the decrypted field: exactly "No" after trimming clears
            ' it, and any other value yields "Demo Version".
            _G__ISDEMOSTR = IIf(Trim(_Decrypt_v1_1(Trim(ORGN))) = "No", "", "Demo Version")
            Input(FNo, ORGN)
            CREATEYEAR = Integer.Parse(_Decrypt_v1_1(Trim(ORGN)))

            Input(FNo, ORGN)
            _G__COMPANYADDRESSLINE2 = _Decrypt_v1_1(Trim(ORGN))

            ' Another discarded field; the value after it is the user count.
            Input(FNo, ORGN)
            Input(FNo, ORGN)
            _G__NOOFUSERS = CInt(_Decrypt_v1_1(Trim(ORGN)))


            Dim DTE As Date
            ' New Date throws for an impossible combination, for example month 13 or 31 February.
            ' The Catch then reports it, and _G__EXPDATE and _G__CREATEDATE are left unset.
            DTE = New Date(EXPYEAR, EXPMONTH, EXPDAY)
            _G__EXPDATE = DTE

            Dim DT As Date
            DT = New Date(CREATEYEAR, CREATEMONTH, CREATEDAY)
            _G__CREATEDATE = DT
            _G__CREATEHOUR = CREATEHOUR

            FileClose(FNo)
        Catch ex As Exception
            MsgBox("Error in reading license file by OBREVEX Environment Module", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Shifts every character code up by a random two-digit amount and stores the two digits as
    ''' control characters at each end, so _Decrypt_v1_1 can recover the shift. Example: digits 4
    ''' and 7 give ratio 47. "A" (65) becomes Chr(112) "p", so the output is Chr(4) &amp; "p" &amp;
    ''' Chr(7).
    ''' </summary>
    Public Function _Encrypt_v1_1(ByVal strText As String) As String

        Dim strPwd As String = ""
        Dim ratio1 As Byte, ratio2 As Byte, ratio As Byte
        Dim dummyStr As String
        Dim strTxt As String = strText
        Dim j As Single

        ' Str of a Single ends in a digit, so each ratio is a single digit 0 to 9.
        ratio1 = CByte(Right(Str(Rnd()), 1))
        ratio2 = CByte(Right(Str(Rnd()), 1))
        ' Zero digits are replaced (1 for the first, 9 for the second), so ratio always falls
        ' between 11 and 99 and both marker characters are non-zero.
        If ratio1 = 0 Then ratio1 = 1
        If ratio2 = 0 Then ratio2 = 9
        ratio = ratio1 * 10 + ratio2

        For j = 1 To Len(strTxt)

            dummyStr = Chr(Asc(Mid(strTxt, j, 1)) + ratio)
            strPwd = strPwd & dummyStr
        Next

        strPwd = Chr(ratio1) & strPwd & Chr(ratio2)

        _Encrypt_v1_1 = strPwd
    End Function
    ''' <summary>
    ''' Reverses _Encrypt_v1_1. The codes of the first and last characters are the tens and units of
    ''' the shift, and each character between them is shifted back down. Example: Chr(4) &amp; "p"
    ''' &amp; Chr(7) gives ratio 47, and "p" (112) minus 47 is 65, "A". An empty input makes Asc
    ''' throw. A two-character input returns "" because the loop doesn't run.
    ''' </summary>
    Public Function _Decrypt_v1_1(ByVal strText As String) As String

        Dim strTxt As String = strText
        Dim strPwd As String = ""
        Dim ratio1 As Byte, ratio2 As Byte, ratio As Byte
        Dim dummyStr As String
        Dim length As Single
        Dim i As Single

        length = Len(strTxt)
        ratio1 = Asc(Mid(strTxt, 1, 1))
        ratio2 = Asc(Mid(strTxt, length, 1))
        ' ratio is a Byte, so a first-character code above 25 makes the product exceed 255 and
        ' throws an overflow. Input produced by _Encrypt_v1_1 only ever starts with Chr(1) to
        ' Chr(9).
        ratio = ratio1 * 10 + ratio2

        ' Skips the two marker characters at positions 1 and length.
        For i = 2 To length - 1

            dummyStr = Chr(Asc(Mid(strTxt, i, 1)) - ratio)
            strPwd = strPwd & dummyStr

        Next

        _Decrypt_v1_1 = strPwd

    End Function

    ''' <summary>
    ''' Reads only the first line of ConnectionString.Txt from the application folder. On any
    ''' failure it shows a message box and leaves _ConString unchanged.
    ''' </summary>
    Public Sub SetConnectionString()
        Try
            Dim ImportDBLine As String = ""
            Dim FNo As Int16 = FreeFile()
            FileOpen(FNo, My.Application.Info.DirectoryPath & "\ConnectionString.Txt", OpenMode.Input)
            ImportDBLine = LineInput(FNo)
            FileClose(FNo)
            _ConString = ImportDBLine
        Catch ex As Exception
            MsgBox("Geting Database Connection Error...", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the MotherName for a registration number. A query error or a value that CStr can't
    ''' convert, such as DBNull, becomes "". Errors from opening the connection are not caught and
    ''' reach the caller.
    ''' </summary>
    Public Function _GetMotherName(ByVal lbgRegistrationNo As Long) As String
        Dim Con As Object = New OleDbConnection
        Con.ConnectionString = _ConString
        Con.open()

        ' OleDb binds "?" placeholders by position, so the order of Parameters.Add calls must
        ' match the placeholders; the "@" names are not used for binding.
        Dim cmd As New OleDbCommand("Select MotherName From P_Student Where Registration_No=?", DirectCast(Con, OleDbConnection))
        cmd.Parameters.Add(New OleDbParameter("@Registration_No", lbgRegistrationNo))
        Try
            _GetMotherName = CStr(cmd.ExecuteScalar)
        Catch ex As Exception
            _GetMotherName = ""
        End Try
        Con.Close()
    End Function

    ''' <summary>
    ''' Returns the first column of the first matching course row, or "" when there is none. Finally
    ''' closes the connection even when reading throws, for example GetString on a DBNull, and that
    ''' exception still reaches the caller.
    ''' </summary>
    Public Function _IsSemesterSystem(ByVal CourseCode As String) As String
        Dim Con As Object = New OleDbConnection
        Con.ConnectionString = _ConString
        Con.open()

        Try
        Dim cmd As New OleDbCommand("Select IsSemesterSys From P_Course Where CourseCode=?", DirectCast(Con, OleDbConnection))
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(CourseCode)))
        Dim Reader As OleDbDataReader = cmd.ExecuteReader()
        If Reader.Read() Then
            _IsSemesterSystem = Reader.GetString(0)
        Else
            _IsSemesterSystem = ""
        End If

        cmd = Nothing
        Reader = Nothing

        Finally
            Con.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the part's sequence number. When no row matches, ExecuteScalar yields Nothing and
    ''' CByte turns it into 0. A value outside 0 to 255, or any query error, is caught and also
    ''' gives 0, so 0 means "not found" to callers.
    ''' </summary>
    Public Function _GetPartSeqNo(ByVal CourseCode As String, ByVal Part As String) As Byte
        Dim Con As Object = New OleDbConnection
        Con.ConnectionString = _ConString
        Con.open()

        Dim cmd As New OleDbCommand("Select Part_Seq_No From P_Course_Part Where CourseCode=? And Part=?", DirectCast(Con, OleDbConnection))
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(CourseCode)))
        cmd.Parameters.Add(New OleDbParameter("@Part", Trim(Part)))
        Try
            _GetPartSeqNo = CByte(cmd.ExecuteScalar)
        Catch ex As Exception
            _GetPartSeqNo = 0
        End Try
        Con.Close()
    End Function

    ''' <summary>
    ''' Looks up a roll number first in P_RollNumbers by registration, part and semester. If that
    ''' finds no row, it falls back to P_MarksSheetInfo, which ignores the semester, and returns ""
    ''' when neither has a match. SemesterNo defaults to 0, so callers without semesters match rows
    ''' stored with 0.
    ''' </summary>
    Public Function _getRollNoOfStudent(ByVal RegNo As Long, ByVal PartSeqNo As Byte, Optional ByVal SemesterNo As Byte = 0) As String
        Dim Con As Object = New OleDbConnection
        Con.ConnectionString = _ConString
        Con.open()

        Try
        Dim cmd As New OleDbCommand("Select RollNumber From P_RollNumbers Where RegNo=? And PartSeqNo=? And SemesterNo=?", DirectCast(Con, OleDbConnection))
        cmd.Parameters.Add(New OleDbParameter("@RegNo", RegNo))
        cmd.Parameters.Add(New OleDbParameter("@PartSeqNo", PartSeqNo))
        cmd.Parameters.Add(New OleDbParameter("@SemesterNo", SemesterNo))

        Dim Reader As OleDbDataReader
        Reader = cmd.ExecuteReader

        If Reader.Read = True Then
            _getRollNoOfStudent = Reader.GetString(0)
        Else

            cmd = Nothing
            ' The first reader is closed before the second command runs on the same open
            ' connection.
            Reader.Close()
            Reader = Nothing

            cmd = New OleDbCommand("Select RollNumber From P_MarksSheetInfo Where Registration_No=? And Part_Seq_No=?", DirectCast(Con, OleDbConnection))
            cmd.Parameters.Add(New OleDbParameter("@Registration_No", RegNo))
            cmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))

            Reader = cmd.ExecuteReader

            If Reader.Read = True Then
                _getRollNoOfStudent = Reader.GetString(0)
            Else
                _getRollNoOfStudent = ""
            End If
        End If

        cmd = Nothing
        Reader = Nothing

        Finally
            Con.Close()
        End Try
    End Function

    ''' <summary>
    ''' Decodes image bytes such as a stored photo. The MemoryStream is deliberately left open
    ''' because GDI+ needs the source stream for the Image's whole lifetime. The second argument
    ''' enables embedded colour management. Null or undecodable data throws.
    ''' </summary>
    Public Function _GetImageFromRawdata(ByVal RawData As Byte()) As Image
        Dim ms As MemoryStream = New MemoryStream(RawData, 0, RawData.Length)
        Return Image.FromStream(ms, True)
    End Function

    ''' <summary>
    ''' Counts the paper rows for a course, part, semester and subject. A query failure is caught
    ''' and returns 0, the same as "no papers".
    ''' </summary>
    Public Function _GetNoOfPapers(ByVal CourseCode As String, ByVal PartSeqNo As Byte, ByVal SemesterNo As Byte, ByVal SubjectCode As String) As Integer
        Dim Con As Object = New OleDbConnection
        Con.ConnectionString = _ConString
        Con.open()

        Dim cmd As New OleDbCommand("Select Count(*) From P_Papers_Subject Where CourseCode=? And Part_Seq_No=? And SemesterNo=? And SubjectCode=?", DirectCast(Con, OleDbConnection))
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(CourseCode)))
        cmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
        cmd.Parameters.Add(New OleDbParameter("@SemesterNo", SemesterNo))
        cmd.Parameters.Add(New OleDbParameter("@SubjectCode", Trim(SubjectCode)))
        Dim NoOfPapers As Integer
        Dim Reader As OleDbDataReader
        Try
            NoOfPapers = CInt(cmd.ExecuteScalar)
        Catch ex As Exception
            NoOfPapers = 0
        End Try

        cmd = Nothing
        Reader = Nothing
        Con.Close()
        Return NoOfPapers
    End Function

    ''' <summary>
    ''' Returns Max_Marks_Ext for one paper, or 0 when no row matches. GetInt16 expects a 16-bit
    ''' integer column and throws for a null or another type. The Return inside Try still runs
    ''' Finally, so the connection is closed on every path after it opens.
    ''' </summary>
    Public Function _GetMaxMarksExt(ByVal CourseCode As String, ByVal PartSeqNo As Byte, ByVal SemesterNo As Byte, ByVal SubjectCode As String, ByVal PaperNo As Byte) As Integer
        Dim Con As Object = New OleDbConnection
        Con.ConnectionString = _ConString
        Con.open()

        Try
        Dim cmd As New OleDbCommand("Select Max_Marks_Ext From P_Papers_Subject Where CourseCode=? And Part_Seq_No=? And SemesterNo=? And SubjectCode=? And PaperNo=?", DirectCast(Con, OleDbConnection))
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(CourseCode)))
        cmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
        cmd.Parameters.Add(New OleDbParameter("@SemesterNo", SemesterNo))
        cmd.Parameters.Add(New OleDbParameter("@SubjectCode", Trim(SubjectCode)))
        cmd.Parameters.Add(New OleDbParameter("@PaperNo", PaperNo))
        Dim Marks As Integer
        Dim Reader As OleDbDataReader = cmd.ExecuteReader()
        If Reader.Read Then
            Marks = Reader.GetInt16(0)
        Else
            Marks = 0
        End If

        cmd = Nothing
        Reader = Nothing

        Return Marks
        Finally
            Con.Close()
        End Try
    End Function

    ''' <summary>
    ''' Same lookup pattern as _GetMaxMarksExt but reads Max_Marks_Int, with 0 for no row.
    ''' </summary>
    Public Function _GetMaxMarksInt(ByVal CourseCode As String, ByVal PartSeqNo As Byte, ByVal SemesterNo As Byte, ByVal SubjectCode As String, ByVal PaperNo As Byte) As Integer
        Dim Con As Object = New OleDbConnection
        Con.ConnectionString = _ConString
        Con.open()

        Try
        Dim cmd As New OleDbCommand("Select Max_Marks_Int From P_Papers_Subject Where CourseCode=? And Part_Seq_No=? And SemesterNo=? And SubjectCode=? And PaperNo=?", DirectCast(Con, OleDbConnection))
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(CourseCode)))
        cmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
        cmd.Parameters.Add(New OleDbParameter("@SemesterNo", SemesterNo))
        cmd.Parameters.Add(New OleDbParameter("@SubjectCode", Trim(SubjectCode)))
        cmd.Parameters.Add(New OleDbParameter("@PaperNo", PaperNo))
        Dim Marks As Integer
        Dim Reader As OleDbDataReader = cmd.ExecuteReader()
        If Reader.Read Then
            Marks = Reader.GetInt16(0)
        Else
            Marks = 0
        End If

        cmd = Nothing
        Reader = Nothing

        Return Marks
        Finally
            Con.Close()
        End Try
    End Function

    ''' <summary>
    ''' Same lookup pattern as _GetMaxMarksExt but reads Pass_Marks_Ext, with 0 for no row.
    ''' </summary>
    Public Function _GetPassMarksExt(ByVal CourseCode As String, ByVal PartSeqNo As Byte, ByVal SemesterNo As Byte, ByVal SubjectCode As String, ByVal PaperNo As Byte) As Integer
        Dim Con As Object = New OleDbConnection
        Con.ConnectionString = _ConString
        Con.open()

        Try
        Dim cmd As New OleDbCommand("Select Pass_Marks_Ext From P_Papers_Subject Where CourseCode=? And Part_Seq_No=? And SemesterNo=? And SubjectCode=? And PaperNo=?", DirectCast(Con, OleDbConnection))
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(CourseCode)))
        cmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
        cmd.Parameters.Add(New OleDbParameter("@SemesterNo", SemesterNo))
        cmd.Parameters.Add(New OleDbParameter("@SubjectCode", Trim(SubjectCode)))
        cmd.Parameters.Add(New OleDbParameter("@PaperNo", PaperNo))
        Dim Marks As Integer
        Dim Reader As OleDbDataReader = cmd.ExecuteReader()
        If Reader.Read Then
            Marks = Reader.GetInt16(0)
        Else
            Marks = 0
        End If

        cmd = Nothing
        Reader = Nothing

        Return Marks
        Finally
            Con.Close()
        End Try
    End Function

    ''' <summary>
    ''' Same lookup pattern as _GetMaxMarksExt but reads Pass_Marks_Int, with 0 for no row.
    ''' </summary>
    Public Function _GetPassMarksInt(ByVal CourseCode As String, ByVal PartSeqNo As Byte, ByVal SemesterNo As Byte, ByVal SubjectCode As String, ByVal PaperNo As Byte) As Integer
        Dim Con As Object = New OleDbConnection
        Con.ConnectionString = _ConString
        Con.open()

        Try
        Dim cmd As New OleDbCommand("Select Pass_Marks_Int From P_Papers_Subject Where CourseCode=? And Part_Seq_No=? And SemesterNo=? And SubjectCode=? And PaperNo=?", DirectCast(Con, OleDbConnection))
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(CourseCode)))
        cmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
        cmd.Parameters.Add(New OleDbParameter("@SemesterNo", SemesterNo))
        cmd.Parameters.Add(New OleDbParameter("@SubjectCode", Trim(SubjectCode)))
        cmd.Parameters.Add(New OleDbParameter("@PaperNo", PaperNo))
        Dim Marks As Integer
        Dim Reader As OleDbDataReader = cmd.ExecuteReader()
        If Reader.Read Then
            Marks = Reader.GetInt16(0)
        Else
            Marks = 0
        End If

        cmd = Nothing
        Reader = Nothing

        Return Marks
        Finally
            Con.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns a student's external obtained marks for one paper in one session, or _G__MARKS_NUL
    ''' when no row exists. Unlike the paper lookups above, SubjectCode is passed untrimmed here, so
    ''' it must match the stored value exactly, including spaces.
    ''' </summary>
    Public Function _getMarksExtOfStudent(ByVal SessionCode As Byte, ByVal RegNo As Long, ByVal PartSeqNo As Byte, ByVal SemesterNo As Byte, ByVal SubjectCode As String, ByVal PaperNo As Byte) As Int16
        Dim Con As Object = New OleDbConnection
        Con.ConnectionString = _ConString
        Con.open()

        Try
        Dim cmd As New OleDbCommand("Select ExtObtMarks From P_MarksOnMarksSheet Where SessionCode=? And RegNo=? And PartSeqNo=? And SemesterNo=? And SubjectCode=? And PaperNo=?", DirectCast(Con, OleDbConnection))
        cmd.Parameters.Add(New OleDbParameter("@SessionCode", SessionCode))
        cmd.Parameters.Add(New OleDbParameter("@RegNo", RegNo))
        cmd.Parameters.Add(New OleDbParameter("@PartSeqNo", PartSeqNo))
        cmd.Parameters.Add(New OleDbParameter("@SemesterNo", SemesterNo))
        cmd.Parameters.Add(New OleDbParameter("@SubjectCode", SubjectCode))
        cmd.Parameters.Add(New OleDbParameter("@PaperNo", PaperNo))
        Dim Reader As OleDbDataReader
        Reader = cmd.ExecuteReader

        If Reader.Read = True Then
            _getMarksExtOfStudent = Reader.GetInt16(0)
        Else
            _getMarksExtOfStudent = _G__MARKS_NUL
        End If

        cmd = Nothing
        Reader = Nothing

        Finally
            Con.Close()
        End Try
    End Function

    ''' <summary>
    ''' Internal-marks counterpart of _getMarksExtOfStudent with the same keys and rules. It reads
    ''' IntObtMarks and returns _G__MARKS_NUL when no row matches.
    ''' </summary>
    Public Function _getMarksIntOfStudent(ByVal SessionCode As Byte, ByVal RegNo As Long, ByVal PartSeqNo As Byte, ByVal SemesterNo As Byte, ByVal SubjectCode As String, ByVal PaperNo As Byte) As Int16
        Dim Con As Object = New OleDbConnection
        Con.ConnectionString = _ConString
        Con.open()

        Try
        Dim cmd As New OleDbCommand("Select IntObtMarks From P_MarksOnMarksSheet Where SessionCode=? And RegNo=? And PartSeqNo=? And SemesterNo=? And SubjectCode=? And PaperNo=?", DirectCast(Con, OleDbConnection))
        cmd.Parameters.Add(New OleDbParameter("@SessionCode", SessionCode))
        cmd.Parameters.Add(New OleDbParameter("@RegNo", RegNo))
        cmd.Parameters.Add(New OleDbParameter("@PartSeqNo", PartSeqNo))
        cmd.Parameters.Add(New OleDbParameter("@SemesterNo", SemesterNo))
        cmd.Parameters.Add(New OleDbParameter("@SubjectCode", SubjectCode))
        cmd.Parameters.Add(New OleDbParameter("@PaperNo", PaperNo))
        Dim Reader As OleDbDataReader
        Reader = cmd.ExecuteReader

        If Reader.Read = True Then
            _getMarksIntOfStudent = Reader.GetInt16(0)
        Else
            _getMarksIntOfStudent = _G__MARKS_NUL
        End If

        cmd = Nothing
        Reader = Nothing

        Finally
            Con.Close()
        End Try
    End Function

End Module
