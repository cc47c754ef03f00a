' Gathers per-user session values, connection and license settings for the application and exposes
' them through read-only properties, alongside pass-through functions for encryption, student
' records, marks lookups and image conversion. The constructor fills the session backing fields
' once, so those properties report the values as they stood when the object was created. Each
' public function forwards its arguments unchanged to a same-named routine prefixed with an
' underscore and returns that routine's result, so the real behaviour lives in those routines.
Imports System.Drawing
Imports IntactTools
Public Class OBREVEXEnvironment
	''' <summary>
	''' The connection string and license environment are set before any cookie is read; each
	''' session value is then fetched and decrypted through IntactTool.GetCoockieEncripted under the
	''' key named in the call.
	''' </summary>
	Public Sub New()
		SetConnectionString()
		SetLicenseEnv()
		_G__CUR_SESSIONCODE = IntactTool.GetCoockieEncripted("G__CUR_SESSIONCODE")
		_G__CUR_SESSIONDESC = IntactTool.GetCoockieEncripted("G__CUR_SESSIONDESC")
		_G__CURRENT_UID = IntactTool.GetCoockieEncripted("G__CURRENT_UID")
		' When CDate throws, for example because the stored text is not a date, the current date
		' falls back to today instead of failing construction.
		Try
			_G__CUR_DATE = CDate(IntactTool.GetCoockieEncripted("G__CUR_DATE"))
		Catch ex As Exception
			_G__CUR_DATE = Date.Today
		End Try
	End Sub
	''' <summary>
	''' Declared without an As clause, this and the other properties return Object, so callers
	''' receive late-bound values and must convert them to the type they need.
	''' </summary>
	Public ReadOnly Property ConString()
		Get
			Return _ConString
		End Get
	End Property
	Public ReadOnly Property G__CUR_SESSIONCODE()
		Get
			Return _G__CUR_SESSIONCODE
		End Get
	End Property
	Public ReadOnly Property G__CUR_SESSIONDESC()
		Get
			Return _G__CUR_SESSIONDESC
		End Get
	End Property
	Public ReadOnly Property G__CURRENT_UID()
		Get
			Return _G__CURRENT_UID
		End Get
	End Property
	Public ReadOnly Property G__CUR_DATE()
		Get
			Return _G__CUR_DATE
		End Get
	End Property
	Public ReadOnly Property G__COMPANYNAME()
		Get
			Return _G__COMPANYNAME
		End Get
	End Property
	Public ReadOnly Property G__COMPANYADDRESSLINE1()
		Get
			Return _G__COMPANYADDRESSLINE1
		End Get
	End Property
	Public ReadOnly Property G__COMPANYADDRESSLINE2()
		Get
			Return _G__COMPANYADDRESSLINE2
		End Get
	End Property

	''' <summary>
	''' Each function here returns by assigning to its own name, Visual Basic's implicit return
	''' variable, rather than with a Return statement.
	''' </summary>
	Public Function Encrypt_v1_1(ByVal strText As String) As String
		Encrypt_v1_1 = _Encrypt_v1_1(strText)
	End Function
	Public Function Decrypt_v1_1(ByVal strText As String) As String
		Decrypt_v1_1 = _Decrypt_v1_1(strText)
	End Function
	Public Function GetMotherName(ByVal lbgRegistrationNo As Int64) As String
		GetMotherName = _GetMotherName(lbgRegistrationNo)
	End Function
	Public Function IsSemesterSystem(ByVal CourseCode As String) As String
		IsSemesterSystem = _IsSemesterSystem(CourseCode)
	End Function
	Public Function GetPartSeqNo(ByVal CourseCode As String, ByVal Part As String) As Byte
		GetPartSeqNo = _GetPartSeqNo(CourseCode, Part)
	End Function
	''' <summary>
	''' When SemesterNo is omitted it is passed on as 0.
	''' </summary>
	Public Function getRollNoOfStudent(ByVal RegNo As Int64, ByVal PartSeqNo As Byte, Optional ByVal SemesterNo As Byte = 0) As String
		getRollNoOfStudent = _getRollNoOfStudent(RegNo, PartSeqNo, SemesterNo)
	End Function
	Public Function GetImageFromRawdata(ByVal RawData() As Byte) As Image
		GetImageFromRawdata = _GetImageFromRawdata(RawData)
	End Function

	Public ReadOnly Property G__MARKS_ABS()
		Get
			Return _G__MARKS_ABS
		End Get
	End Property

	Public ReadOnly Property G__MARKS_NUL()
		Get
			Return _G__MARKS_NUL
		End Get
	End Property
	Public Function GetNoOfPapers(ByVal CourseCode As String, ByVal PartSeqNo As Byte, ByVal SemesterNo As Byte, ByVal SubjectCode As String) As Integer
		GetNoOfPapers = _GetNoOfPapers(CourseCode, PartSeqNo, SemesterNo, SubjectCode)
	End Function
	Public Function GetMaxMarksExt(ByVal CourseCode As String, ByVal PartSeqNo As Byte, ByVal SemesterNo As Byte, ByVal SubjectCode As String, ByVal PaperNo As Byte) As Integer
		GetMaxMarksExt = _GetMaxMarksExt(CourseCode, PartSeqNo, SemesterNo, SubjectCode, PaperNo)
	End Function
	Public Function GetMaxMarksInt(ByVal CourseCode As String, ByVal PartSeqNo As Byte, ByVal SemesterNo As Byte, ByVal SubjectCode As String, ByVal PaperNo As Byte) As Integer
		GetMaxMarksInt = _GetMaxMarksInt(CourseCode, PartSeqNo, SemesterNo, SubjectCode, PaperNo)
	End Function
	Public Function GetPassMarksExt(ByVal CourseCode As String, ByVal PartSeqNo As Byte, ByVal SemesterNo As Byte, ByVal SubjectCode As String, ByVal PaperNo As Byte) As Integer
		GetPassMarksExt = _GetPassMarksExt(CourseCode, PartSeqNo, SemesterNo, SubjectCode, PaperNo)
	End Function
	Public Function GetPassMarksInt(ByVal CourseCode As String, ByVal PartSeqNo As Byte, ByVal SemesterNo As Byte, ByVal SubjectCode As String, ByVal PaperNo As Byte) As Integer
		GetPassMarksInt = _GetPassMarksInt(CourseCode, PartSeqNo, SemesterNo, SubjectCode, PaperNo)
	End Function
	''' <summary>
	''' Student marks come back as Int16 while the maximum and pass marks above are Integer, so
	''' comparing them widens the student's value to Integer.
	''' </summary>
	Public Function getMarksExtOfStudent(ByVal SessionCode As Byte, ByVal RegNo As Int64, ByVal PartSeqNo As Byte, ByVal SemesterNo As Byte, ByVal SubjectCode As String, ByVal PaperNo As Byte) As Int16
		getMarksExtOfStudent = _getMarksExtOfStudent(SessionCode, RegNo, PartSeqNo, SemesterNo, SubjectCode, PaperNo)
	End Function
	Public Function getMarksIntOfStudent(ByVal SessionCode As Byte, ByVal RegNo As Int64, ByVal PartSeqNo As Byte, ByVal SemesterNo As Byte, ByVal SubjectCode As String, ByVal PaperNo As Byte) As Int16
		getMarksIntOfStudent = _getMarksIntOfStudent(SessionCode, RegNo, PartSeqNo, SemesterNo, SubjectCode, PaperNo)
	End Function
End Class
