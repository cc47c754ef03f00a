' Looks up single values in the code tables (courses, sessions, form types, voucher types, fee
' heads, subjects, receipt heads and installments). Every function follows the same path: open a
' fresh OleDbConnection from ConString, build one command, read the first column of the first row,
' convert it to the declared return type, then close. Option Strict Off lets the late-bound Object
' connection be passed to OleDbCommand, and lets the Object result be assigned straight to a
' String or Byte. String lookups give Nothing when no row matches and "" when the query or
' conversion fails; Byte lookups give 0 in both cases.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports System.Data.OleDb
Partial Module DatabaseLibrary
    ''' <summary>
    ''' Must hold an OLE DB connection string before any function here is called. Each call opens
    ''' and closes its own connection with it. A failure to open sits outside the Try blocks, so it
    ''' reaches the caller.
    ''' </summary>
    ''' <summary>
    ''' Returns DocCodeSeq for the course and document description. No match makes ExecuteScalar
    ''' return Nothing, which becomes 0. Any query or conversion error also returns 0, so the caller
    ''' cannot tell the two apart.
    ''' </summary>
    Public Function GetDocCodeSeqToDesc(ByVal CourseCode As String, ByVal DocumentDesc As String) As Byte
        Const StrSql As String = "Select DocCodeSeq From P_RequiredDocument Where CourseCode=? And DocDesc=?"
        ' Declared as Object, so open and close are late-bound calls resolved at run time; the
        ' lowercase open and close still bind because Visual Basic names are case-insensitive.
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString : cn.open()
        Dim cmd As New OleDbCommand(StrSql, cn)
        ' OLE DB ignores the parameter names and fills the ? markers by position, so the Add calls
        ' must stay in the same order as CourseCode and DocDesc appear in StrSql. Both values are
        ' trimmed, so " BSC " matches a stored "BSC".
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", VB.Trim(CourseCode)))
        cmd.Parameters.Add(New OleDbParameter("@DocDesc", VB.Trim(DocumentDesc)))
        Try
            ' ExecuteScalar returns the first column of the first row and ignores any further
            ' rows. The implicit Byte conversion happens inside the Try, so a stored value above
            ' 255 also lands in the Catch and returns 0.
            GetDocCodeSeqToDesc = cmd.ExecuteScalar()
        Catch exp As Exception
            GetDocCodeSeqToDesc = 0
        End Try
        ' The Catch absorbs every exception from the query and conversion, so once the connection
        ' has opened, execution always reaches this Close.
        cn.Close()
    End Function
    Public Function GetCourseDescToCourseCode(ByVal strCourseCode As String) As String
        Const StrSql As String = "Select Course_Desc From P_Course Where CourseCode=?"
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString : cn.open()
        Dim cmd As New OleDbCommand(StrSql, cn)
        ' Unlike GetUniversityName and GetConductionType, the code is not trimmed here, so it must
        ' match the stored CourseCode exactly, padding included.
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", strCourseCode))
        Try
            ' With no matching row ExecuteScalar returns Nothing and the function returns Nothing
            ' rather than ""; only an exception gives "".
            GetCourseDescToCourseCode = cmd.ExecuteScalar()
        Catch exp As Exception
            GetCourseDescToCourseCode = ""
        End Try
        cn.Close()
    End Function
    Public Function GetSessionDesciption(ByVal SessionCode As Byte) As String
        Const StrSql As String = "Select SessionDesc From P_Session Where SessionCode="
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString : cn.open()
        ' The Byte is concatenated into the SQL instead of being passed as a parameter. A Byte can
        ' only render as digits, so SessionCode 3 gives "Select SessionDesc From P_Session Where
        ' SessionCode=3 "; the trailing space does not change the query.
        Dim cmd As New OleDbCommand(StrSql & SessionCode & " ", cn)
        Try
            GetSessionDesciption = cmd.ExecuteScalar()
        Catch exp As Exception
            GetSessionDesciption = ""
        End Try
        cn.Close()
    End Function
    Public Function GetUniversityName(ByVal CourseCode As String) As String
        ' The join through UniversityCode picks the university for the course, so a course whose
        ' UniversityCode has no row in P_Universities returns Nothing, the same as an unknown
        ' course.
        Const StrSql As String = "Select UniversityName From P_Course,P_Universities Where P_Course.UniversityCode=P_Universities.UniversityCode And CourseCode=?"
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString : cn.open()
        Dim cmd As OleDbCommand = New OleDbCommand(StrSql, cn)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", VB.Trim(CourseCode)))
        Try
            GetUniversityName = cmd.ExecuteScalar()
        Catch exp As Exception
            GetUniversityName = ""
        End Try
        cn.Close()
    End Function
    Public Function GetConductionType(ByVal CourseCode As String) As String
        Const StrSql As String = "Select ConductType From P_Course Where CourseCode=?"
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString : cn.open()
        Dim cmd As OleDbCommand = New OleDbCommand(StrSql, cn)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", VB.Trim(CourseCode)))
        Try
            GetConductionType = cmd.ExecuteScalar()
        Catch exp As Exception
            GetConductionType = ""
        End Try
        cn.Close()
    End Function
    Public Function GetFormTypeCodeToDesc(ByVal FormTypeDesc As String) As String
        Const StrSql As String = "Select FormTypeCode From P_FormType Where FormTypeDesc=?"
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString : cn.open()
        Dim cmd As OleDbCommand = New OleDbCommand(StrSql, cn)
        cmd.Parameters.Add(New OleDbParameter("@FormTypeDesc", VB.Trim(FormTypeDesc)))
        Try
            GetFormTypeCodeToDesc = cmd.ExecuteScalar()
        Catch exp As Exception
            GetFormTypeCodeToDesc = ""
        End Try
        cn.Close()
    End Function
    Public Function GetFormTypeDescToCode(ByVal FormTypeCode As String) As String
        Const StrSql As String = "Select FormTypeDesc From P_FormType Where FormTypeCode=?"
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString : cn.open()
        Dim cmd As OleDbCommand = New OleDbCommand(StrSql, cn)
        cmd.Parameters.Add(New OleDbParameter("@FormTypeCode", VB.Trim(FormTypeCode)))
        Try
            GetFormTypeDescToCode = cmd.ExecuteScalar()
        Catch exp As Exception
            GetFormTypeDescToCode = ""
        End Try
        cn.Close()
    End Function
    Public Function GetFormDescToCode(ByVal strFormCode As String) As String
        ' Same query as GetFormTypeDescToCode; this one differs only in not trimming its input.
        Const StrSql As String = "Select FormTypeDesc From P_FormType Where FormTypeCode=?"
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString : cn.open()
        Dim cmd As OleDbCommand = New OleDbCommand(StrSql, cn)
        ' Passed untrimmed, so padded input finds no row and the function returns Nothing.
        cmd.Parameters.Add(New OleDbParameter("@FormTypeCode", strFormCode))
        Try
            GetFormDescToCode = cmd.ExecuteScalar()
        Catch exp As Exception
            GetFormDescToCode = ""
        End Try
        cn.Close()
    End Function
    Public Function GetVoucherTypeCodeToName(ByVal V_TypeName As String) As Byte
        Const StrSql As String = "Select VoucherTypeCode From TblVoucherType Where VoucherTypeName=?"
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString : cn.open()
        Dim cmd As OleDbCommand = New OleDbCommand(StrSql, cn)
        ' The name is not trimmed, so it must match VoucherTypeName exactly.
        cmd.Parameters.Add(New OleDbParameter("@VoucherTypeName", V_TypeName))
        Try
            ' No row and a failed query both give 0, so a stored code of 0 cannot be told apart
            ' from a miss.
            GetVoucherTypeCodeToName = cmd.ExecuteScalar()
        Catch exp As Exception
            GetVoucherTypeCodeToName = 0
        End Try
        cn.close()
    End Function
    Public Function GetVoucherTypeNameToCode(ByVal V_TypeCode As Byte) As String
        Const StrSql As String = "Select VoucherTypeName From TblVoucherType Where VoucherTypeCode="
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString : cn.open()
        ' Same concatenation as GetSessionDesciption: V_TypeCode 2 gives "Select VoucherTypeName
        ' From TblVoucherType Where VoucherTypeCode=2 ".
        Dim cmd As OleDbCommand = New OleDbCommand(StrSql & V_TypeCode & " ", cn)
        Try
            ' ExecuteScalar without parentheses is the same call; Visual Basic allows omitting
            ' them for a method with no arguments.
            GetVoucherTypeNameToCode = cmd.ExecuteScalar
        Catch exp As Exception
            GetVoucherTypeNameToCode = ""
        End Try
        cn.Close()
    End Function
    Public Function GetFH_DescToFH_Code(ByVal FHCode As String) As String
        Const StrSql As String = "Select FH_Desc From P_FeeHeads Where FH_Code=?"
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString : cn.open()
        Dim cmd As OleDbCommand = New OleDbCommand(StrSql, cn)
        cmd.Parameters.Add(New OleDbParameter("@FH_Code", VB.Trim(FHCode)))
        Try
            GetFH_DescToFH_Code = cmd.ExecuteScalar
        Catch exp As Exception
            GetFH_DescToFH_Code = ""
        End Try
        cn.Close()
    End Function
    Public Function GetFH_CodeToFH_Desc(ByVal FH_Desc As String) As String
        Const StrSql As String = "Select FH_Code From P_FeeHeads Where FH_Desc=?"
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString : cn.open()
        Dim cmd As OleDbCommand = New OleDbCommand(StrSql, cn)
        cmd.Parameters.Add(New OleDbParameter("@FH_Desc", VB.Trim(FH_Desc)))
        Try
            GetFH_CodeToFH_Desc = cmd.ExecuteScalar
        Catch exp As Exception
            GetFH_CodeToFH_Desc = ""
        End Try
        cn.Close()
    End Function
    Public Function GetFH_Group(ByVal VType As Byte, ByVal FHCode As String, ByVal SessionCode As Byte) As String
        ' Three positional markers; the Add calls below must keep the V_Type, FH_Code, SessionCode
        ' order, or each value would be compared against the wrong column.
        Const StrSql As String = "Select GroupTitle From P_FH_InVoucher Where V_Type=? And FH_Code=? And SessionCode=?"
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString : cn.open()
        Dim cmd As OleDbCommand = New OleDbCommand(StrSql, cn)
        ' VType and SessionCode are passed as Byte values, so the parameter type is taken from the
        ' Byte rather than from a string.
        cmd.Parameters.Add(New OleDbParameter("@V_Type", VType))
        cmd.Parameters.Add(New OleDbParameter("@FH_Code", VB.Trim(FHCode)))
        cmd.Parameters.Add(New OleDbParameter("@SessionCode", SessionCode))
        Try
            GetFH_Group = cmd.ExecuteScalar
        Catch exp As Exception
            GetFH_Group = ""
        End Try
        cn.Close()

    End Function
    Public Function GetSubjectCodeToDesc(ByVal CourseCode As String, ByVal PartSeqNo As Byte, ByVal SubjectName As String) As String
        Const StrSql As String = "Select SubjectCode From P_Course_Subject Where CourseCode=? And Part_Seq_No=? And SubjectName=?"
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString : cn.open()
        Dim cmd As OleDbCommand = New OleDbCommand(StrSql, cn)
        ' CourseCode is not trimmed here while SubjectName is; GetSubjectDescToCode trims both, so
        ' the two lookups can disagree on padded course codes.
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", CourseCode))
        cmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
        cmd.Parameters.Add(New OleDbParameter("@SubjectName", VB.Trim(SubjectName)))
        Try
            GetSubjectCodeToDesc = cmd.ExecuteScalar
        Catch exp As Exception
            GetSubjectCodeToDesc = ""
        End Try
        cn.Close()
    End Function
    Public Function GetSubjectDescToCode(ByVal CourseCode As String, ByVal PartSeqNo As Byte, ByVal SubjectCode As String) As String
        Const StrSql As String = "Select SubjectName From P_Course_Subject Where CourseCode=? And Part_Seq_No=? And SubjectCode=?"
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString : cn.open()
        Dim cmd As OleDbCommand = New OleDbCommand(StrSql, cn)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", VB.Trim(CourseCode)))
        cmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
        cmd.Parameters.Add(New OleDbParameter("@SubjectCode", VB.Trim(SubjectCode)))
        Try
            GetSubjectDescToCode = cmd.ExecuteScalar
        Catch exp As Exception
            GetSubjectDescToCode = ""
        End Try
        cn.Close()
    End Function
    Public Function GetSubjectNameToCode(ByVal SubjectCode As String) As String
        ' Filters on SubjectCode alone; if the same code appears under several courses or parts,
        ' the name comes from whichever row the provider returns first.
        Const StrSql As String = "Select SubjectName From P_Course_Subject Where SubjectCode=?"
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString : cn.open()
        Dim cmd As OleDbCommand = New OleDbCommand(StrSql, cn)
        cmd.Parameters.Add(New OleDbParameter("@SubjectCode", VB.Trim(SubjectCode)))
        Try
            GetSubjectNameToCode = cmd.ExecuteScalar
        Catch exp As Exception
            GetSubjectNameToCode = ""
        End Try
        cn.Close()
    End Function
    Public Function GetRC_DescToRC_Code(ByVal RCCode As String) As String
        ' This function and GetRC_CodeToRC_Desc below are the two directions of the same
        ' P_ReceiptHead mapping, each trimming its input.
        Const StrSql As String = "Select RC_Desc From P_ReceiptHead Where RC_Code=?"
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString : cn.open()
        Dim cmd As OleDbCommand = New OleDbCommand(StrSql, cn)
        cmd.Parameters.Add(New OleDbParameter("@RC_Code", VB.Trim(RCCode)))
        Try
            GetRC_DescToRC_Code = cmd.ExecuteScalar
        Catch exp As Exception
            GetRC_DescToRC_Code = ""
        End Try
        cn.Close()
    End Function
    Public Function GetRC_CodeToRC_Desc(ByVal RC_Desc As String) As String
        Const StrSql As String = "Select RC_Code From P_ReceiptHead Where RC_Desc=?"
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString : cn.open()
        Dim cmd As OleDbCommand = New OleDbCommand(StrSql, cn)
        cmd.Parameters.Add(New OleDbParameter("@RC_Desc", VB.Trim(RC_Desc)))
        Try
            GetRC_CodeToRC_Desc = cmd.ExecuteScalar
        Catch exp As Exception
            GetRC_CodeToRC_Desc = ""
        End Try
        cn.Close()
    End Function
    Public Function GetDateOfInstallment(ByVal SessionCode As Byte, ByVal V_Type As Byte, ByVal CourseCode As String, ByVal Part_Seq_No As Byte, ByVal Installment_No As Byte) As Date
        Const StrSql As String = "Select InstallmentDate From P_Installment Where SessionCode="
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString : cn.open()
        ' Example: SessionCode 2, V_Type 1, Part_Seq_No 1, Installment_No 3 gives "Select
        ' InstallmentDate From P_Installment Where SessionCode=2 And V_Type=1 And CourseCode=? And
        ' Part_Seq_No=1 And Installment_No=3 ", leaving CourseCode as the only positional
        ' parameter.
        Dim cmd As OleDbCommand = New OleDbCommand(StrSql & SessionCode & " And " _
                                                        & "V_Type=" & V_Type & " And CourseCode=? And " _
                                                        & "Part_Seq_No=" & Part_Seq_No & " And Installment_No=" & Installment_No & " ", cn)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", VB.Trim(CourseCode)))
        ' This method has no Catch. Query errors reach the caller, and so does GetDateTime on a NULL
        ' InstallmentDate.
        Dim Myreader As OleDbDataReader = Nothing
        ' With no matching row dtpDate keeps the default Date value, and the caller receives that
        ' value with nothing to tell it no row was found.
        Dim dtpDate As Date
        Try
            Myreader = cmd.ExecuteReader()
            ' Only the first row is read; any further matching installments are ignored.
            If Myreader.Read Then
                dtpDate = Myreader.GetDateTime(0)
            End If
        Finally
            ' The Finally runs on success and on error, closing the reader before the connection;
            ' Myreader is still Nothing when ExecuteReader itself threw, which is why it is
            ' checked first.
            If Myreader IsNot Nothing Then Myreader.Close()
            cn.close()
        End Try
        Myreader = Nothing
        GetDateOfInstallment = dtpDate
    End Function
End Module
