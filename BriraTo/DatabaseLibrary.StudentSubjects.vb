Option Strict Off
Option Explicit On

Imports System.Math
Imports ADODB
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.Compatibility

Partial Module DatabaseLibrary

    Public Function GetNoOfStudentsInCat(ByVal SessionCode As Byte, ByVal CourseCode As String, ByVal Part_Seq_No As Byte, ByVal Category As String, ByVal Gender As String, Optional ByVal AditionalCond As String = "", Optional ByVal isOnlyFeeSubmitted As Boolean = False) As Integer
        Dim Ocon As Object = New OleDbConnection
        Dim Ocmd As OleDbCommand
        Dim str As String
        Ocon.ConnectionString = ConString
        Ocon.open()
        str = ""
        If (isOnlyFeeSubmitted = True) Then
            str = " And P_Student.Registration_No In (Select Registration_No From P_FeeVoucher Where SessionCode=" & SessionCode & ") "
        End If
        Ocmd = New OleDbCommand("Select Count(P_Student.Registration_No) From P_Student,P_StudentInPart " & _
                         "Where P_StudentInPart.SessionCode=? " & AditionalCond & " And P_Student.Registration_No=P_StudentInPart.Registration_No And " & _
                                " CourseCode=? And Part_Seq_No=? And Category=? And Gender=? " & str & "", Ocon)
        Ocmd.Parameters.Add(New OleDb.OleDbParameter("@SessionCode", SessionCode))
        Ocmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(CourseCode)))
        Ocmd.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", Part_Seq_No))
        Ocmd.Parameters.Add(New OleDb.OleDbParameter("@Category", Trim(Category)))
        Ocmd.Parameters.Add(New OleDb.OleDbParameter("@Gender", Trim(Gender)))
        Try
            GetNoOfStudentsInCat = Ocmd.ExecuteScalar()
        Catch ee As Exception
            GetNoOfStudentsInCat = 0
            MsgBox(ee.Message)
        Finally
        End Try
        Ocon.Close()

    End Function

    Public Function GetNoOfStudentsInSubject(ByVal SessionCode As Byte, ByVal CourseCode As String, ByVal Part_Seq_No As Byte, ByVal Subject As String, ByVal Gender As String, Optional ByVal AditionalCond As String = "", Optional ByVal isOnlyFeeSubmitted As Boolean = False) As Integer
        Dim Ocon As Object = New OleDbConnection
        Dim Ocmd As OleDbCommand
        Dim str As String
        Ocon.ConnectionString = ConString
        Ocon.open()
        str = ""
        If (isOnlyFeeSubmitted = True) Then
            str = " And P_Student.Registration_No In (Select Registration_No From P_FeeVoucher Where SessionCode=" & SessionCode & ") "
        End If
        Ocmd = New OleDbCommand("Select Count(P_StudentInPart.Registration_No) From P_Student,P_StudentInPart,P_SubjectsChoosen " & _
                                            "Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.Registration_No=" & _
                                            "P_SubjectsChoosen.Registration_No And P_StudentInPart.SessionCode=" & SessionCode & " And CourseCode=? And P_StudentInPart.Part_Seq_No=" & Part_Seq_No & " And SubjectCode=? And Gender=? " & AditionalCond & " " & str, Ocon)
        Ocmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(CourseCode)))
        Ocmd.Parameters.Add(New OleDb.OleDbParameter("@SubjectCode", Trim(Subject)))
        Ocmd.Parameters.Add(New OleDb.OleDbParameter("@Gender", Trim(Gender)))
        Try
            GetNoOfStudentsInSubject = Ocmd.ExecuteScalar()
        Catch E As Exception
            GetNoOfStudentsInSubject = 0
            MsgBox(E.Message)
        Finally
        End Try
        Ocon.Close()

    End Function

    Public Function getSubjectCodesChoosen(ByVal RegNo As Long, ByVal PartSeqNo As Byte) As String
        Dim Ocon As Object = New OleDbConnection
        Dim Ocmd As OleDbCommand
        Dim Ordr As OleDbDataReader
        Dim Cadd As String
        Dim [Cstr] As String = GetCourseCodeOfStudent(RegNo)
        Ocon.ConnectionString = ConString
        Ocon.open()
        Try
        Ocmd = New OleDbCommand("Select SubjectName,SeqNo From P_Course_Subject Where SubjectCode In (Select SubjectCode From P_SubjectsChoosen Where Registration_No=? And Part_Seq_No=?) Order By SeqNo", Ocon)
        Ocmd.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", RegNo))
        Ocmd.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
        Ordr = Ocmd.ExecuteReader()
        Cadd = ""
        Do While Ordr.Read
            If Trim(Cadd) = "" Then
                Cadd = Trim(Ordr.GetString(0))
            Else
                Cadd = Trim(Cadd) + ", " + Trim(Ordr.GetString(0))
            End If
        Loop
        Ocmd = Nothing
        Ordr = Nothing
        getSubjectCodesChoosen = Cadd
        Finally
            Ocon.Close()
        End Try
    End Function

    Public Function getSubjectListChoosen(ByVal RegNo As Long, ByVal PartSeqNo As Byte, ByVal SemesterNo As Byte) As String
        Dim Ocon As Object = New OleDbConnection
        Dim Ocmd As OleDbCommand
        Dim Ordr As OleDbDataReader
        Dim Cadd As String
        Dim [Cstr] As String = GetCourseCodeOfStudent(RegNo)
        Ocon.ConnectionString = ConString
        Ocon.open()
        Ocmd = New OleDbCommand("Select SubjectCode,SubNo From P_SubjectsChoosen Where Registration_No=? And Part_Seq_No=?" & _
                                " And SemesterNo=? Order By SubNo", Ocon)
        Ocmd.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", RegNo))
        Ocmd.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
        Ocmd.Parameters.Add(New OleDb.OleDbParameter("@SemesterNo", SemesterNo))
        Ordr = Ocmd.ExecuteReader()
        Cadd = ""
        Do While Ordr.Read
            Cadd = Trim(Cadd) + " S" + Trim(CStr(Ordr.GetByte(1))) + ": " + Trim(GetSubjectNameToCode(Ordr.GetString(0)))
        Loop
        Ocmd = Nothing
        Ordr = Nothing
        getSubjectListChoosen = Cadd
        Ocon.Close()
    End Function

    Public Function IsPrintSubjectsOnVoucher(ByVal CourseCode As String, ByVal Part_Seq_No As Byte) As Boolean
        Dim Ocon As Object = New OleDbConnection
        Dim Ocmd As OleDbCommand
        Dim Ordr As OleDbDataReader
        Ocon.ConnectionString = ConString
        Ocon.open()
        Ocmd = New OleDbCommand("Select PrintSubjectsOnVoucher From P_Course_Part Where  CourseCode=? And Part_Seq_No=?", Ocon)
        Ocmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(CourseCode)))
        Ocmd.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", Part_Seq_No))
        Ordr = Ocmd.ExecuteReader()
        If Ordr.Read Then
            If Ordr.GetByte(0) = 1 Then
                IsPrintSubjectsOnVoucher = True
            Else : IsPrintSubjectsOnVoucher = False
            End If
        Else
            IsPrintSubjectsOnVoucher = False
        End If
        Ocon.Close()
    End Function

    Public Function getDefaultValue(ByVal Field As String) As String
        Dim Ocon As Object = New OleDbConnection
        Dim Ocmd As OleDbCommand
        Dim Ordr As OleDbDataReader
        Ocon.ConnectionString = ConString
        Ocon.open()

        Ocmd = New OleDbCommand("Select DefValue From P_DefaultValue Where Field=?", Ocon)
        Ocmd.Parameters.Add(New OleDb.OleDbParameter("@Field", Trim(Field)))
        Ordr = Ocmd.ExecuteReader
        getDefaultValue = ""
        If Ordr.Read Then
            getDefaultValue = Trim(Ordr.GetString(0))
        End If
        Ocmd = Nothing
        Ordr = Nothing
        Ocon.Close()
    End Function

    Public Function getVoucherCodeForCourse(ByVal CourseCode As String, ByVal EnrollType As String) As Byte
        Dim Ocon As Object = New OleDbConnection
        Dim Ocmd As OleDbCommand
        Dim Ordr As OleDbDataReader
        Ocon.ConnectionString = ConString
        Ocon.open()

        getVoucherCodeForCourse = 0
        Ocmd = New OleDbCommand("Select V_Type From P_Course_Voucher Where CourseCode=? And EnrollmentType=?", Ocon)
        Ocmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(CourseCode)))
        Ocmd.Parameters.Add(New OleDb.OleDbParameter("@EnrollmentType", Trim(EnrollType)))
        Ordr = Ocmd.ExecuteReader()
        If Ordr.Read Then
            getVoucherCodeForCourse = Ordr.GetByte(0)
        End If
        Ocmd = Nothing
        Ordr = Nothing
        Ocon.Close()
    End Function

    Public Function GetNoOfStudentsInVoucher(ByVal DateFrom As Date, ByVal DateTo As Date, ByVal VchrType As Byte, ByVal CourseCode As String, Optional ByVal Part_Seq_No As Byte = 0) As Integer
        Dim Ocon As Object = New OleDbConnection
        Dim Ocmd As OleDbCommand
        Ocon.ConnectionString = ConString
        Ocon.open()
        If Part_Seq_No = 0 Then
            Ocmd = New OleDbCommand("Select Count(Registration_No) From P_FeeVoucher Where V_Type=" & VchrType & " And CourseCode=?" & _
                                    " And V_Date >=" & MakeDateConstForDisp(DateFrom, G__DATABASE_ENV) & " And V_Date <=" & MakeDateConstForDisp(DateTo, G__DATABASE_ENV) & "", Ocon)
            Ocmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(CourseCode)))
        Else
            Ocmd = New OleDbCommand("Select Count(Registration_No) From P_FeeVoucher Where V_Type=" & VchrType & " And CourseCode=? And Part_Seq_No=?" & _
                                    " And V_Date >=" & MakeDateConstForDisp(DateFrom, G__DATABASE_ENV) & " And V_Date <=" & MakeDateConstForDisp(DateTo, G__DATABASE_ENV) & "", Ocon)
            Ocmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(CourseCode)))
            Ocmd.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", Part_Seq_No))
        End If
        Try
            GetNoOfStudentsInVoucher = Ocmd.ExecuteScalar()
        Catch E As Exception
            GetNoOfStudentsInVoucher = 0
            MsgBox(E.Message)
        Finally
        End Try
        Ocon.Close()

    End Function

    Public Function NetAmountReceived(ByVal VNo As Long, ByVal VType As Byte) As Double
        Dim Ocon As Object = New OleDbConnection
        Dim Ocmd As OleDbCommand
        Dim Da1, Da2 As Double
        Dim Sc As Object
        Ocon.ConnectionString = ConString
        Ocon.Open()

        Ocmd = New OleDbCommand("Select Sum(Amt_Deposited) From P_FeeVoucherDetails Where V_No=" & VNo & " And V_Type=" & VType & " And FH_Code In (" & _
                                " Select FH_Code From P_FeeHeads Where FH_Type = 'C') ", Ocon)
        Try
            Sc = Ocmd.ExecuteScalar()
            If Not IsDBNull(Sc) Then Da1 = Sc
        Catch ee As Exception
            Da1 = 0
            MsgBox(ee.Message)
        End Try
        Ocmd = Nothing
        Ocmd = New OleDbCommand("Select Sum(Amt_Deposited) From P_FeeVoucherDetails Where V_No=" & VNo & " And V_Type=" & VType & " And FH_Code In (" & _
                               " Select FH_Code From P_FeeHeads Where FH_Type <> 'C') ", Ocon)

        Try
            Sc = Ocmd.ExecuteScalar()
            If Not IsDBNull(Sc) Then Da2 = Sc
            NetAmountReceived = Da2 - Da1
        Catch ee As Exception
            NetAmountReceived = 0
            MsgBox(ee.Message)
        End Try
        Ocon.Close()
    End Function

    Function getAdmissionVNo(ByVal SessionCode As Byte, ByVal RegNo As Long) As String
        Dim Ocon As Object = New OleDbConnection
        Dim Ocmd As OleDbCommand
        Dim Ordr As OleDbDataReader
        Ocon.ConnectionString = ConString
        Ocon.open()

        getAdmissionVNo = "NIL"
        Ocmd = New OleDbCommand("Select BookNo,VSrNo From P_FeeVoucher Where SessionCode=" & SessionCode & _
                                " And Flag='O' And Registration_No=" & RegNo & " Order By V_Date", Ocon)
        Ordr = Ocmd.ExecuteReader
        If Ordr.Read Then
            getAdmissionVNo = Ordr.GetInt64(1) & " (" & Ordr.GetInt16(0) & ")"
        End If
        Ocmd = Nothing
        Ordr = Nothing
        Ocon.Close()
    End Function

    Function getLegderNo(ByVal SessionCode As Byte, ByVal RegNo As Long) As String
        Dim Ocon As Object = New OleDbConnection
        Dim Ocmd As OleDbCommand
        Dim Ordr As OleDbDataReader
        Ocon.ConnectionString = ConString
        Ocon.open()
        getLegderNo = "NIL"
        Ocmd = New OleDbCommand("Select VSrNo From P_FeeVoucher Where SessionCode=" & SessionCode & _
                               " And Flag='O' And Registration_No=" & RegNo & " Order By V_Date", Ocon)
        Ordr = Ocmd.ExecuteReader
        If Ordr.Read Then
            getLegderNo = CStr(Ordr.GetInt64(0))
        End If
        Ocmd = Nothing
        Ordr = Nothing
        Ocon.Close()
    End Function

    Function getIfExStudent(ByVal RegNo As Long, ByVal PartNo As Byte, ByVal SessionCode As Byte) As String
        Dim Ocon As Object = New OleDbConnection
        Dim Ocmd As OleDbCommand
        Dim Ordr As OleDbDataReader
        Ocon.ConnectionString = ConString
        Ocon.open()

        getIfExStudent = ""
        Ocmd = New OleDbCommand("Select IsExStudent From P_StudentInPart Where SessionCode=" & SessionCode & " And Part_Seq_No=" & PartNo & " And Registration_No=" & RegNo & "" _
         , Ocon)
        Ordr = Ocmd.ExecuteReader
        If Ordr.Read Then
            If Trim(Ordr.GetString(0)) = "Y" Then
                getIfExStudent = " Ex"
            End If
        End If
        Ocmd = Nothing
        Ordr = Nothing
        Ocon.Close()

    End Function

End Module
