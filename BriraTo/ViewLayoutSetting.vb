' Reads per-field display layout and student data from an OLE DB database. Constructing a
' ViewLayout looks up one row for a view and field pair in P_VeiwLayoutSetting and turns it into
' position, size, alignment, font and colour. If no row exists, it falls back to -1 geometry and
' default styling. getStudentFieldByRegNo maps a display label to one column of a student query
' and returns its trimmed text. Each routine opens and closes its own connection from ConString,
' so no state is shared between calls.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb

Module ViewLayoutSetting
    ''' <summary>
    ''' One instance holds the layout of one field on one view, and only the constructor fills it.
    ''' </summary>
    Public Class ViewLayout
        Public ViewName As String
        Public FieldName As String
        Public LeftPosition As Short
        Public TopPositon As Short
        Public Width As Short
        Public Height As Short
        ''' <summary>
        ''' The StringFormat is created with the object, and the constructor sets only its Alignment
        ''' property.
        ''' </summary>
        Public Alignment As New Drawing.StringFormat
        Public fntFont As System.Drawing.Font
        Public FColor As Color

        Public Sub New(ByVal strViewName As String, ByVal strFieldName As String)
            Dim ocn As Object = New OleDbConnection
            ocn.ConnectionString = ConString
            ocn.Open()
            Dim ocm As OleDbCommand
            Dim DR As OleDbDataReader
            ' The two ? marks are positional OLE DB parameters bound in the order they are added
            ' below. ViewName must therefore be added before FieldName, and the @ names play no
            ' part in matching.
            ocm = New OleDbCommand("Select LeftPosition,TopPositon,Width,Height,Alignment,FontName,FontSize,IsBold,IsItalic,IsUnderline,FontColourR,FontColourG,FontColourB From P_VeiwLayoutSetting Where ViewName=? And FieldName=?", ocn)
            ocm.Parameters.Add(New OleDbParameter("@ViewName", Trim(strViewName)))
            ocm.Parameters.Add(New OleDbParameter("@FieldName", Trim(strFieldName)))
            DR = ocm.ExecuteReader
            ' Only the first matching row is read, so any duplicate ViewName and FieldName rows
            ' after it are ignored.
            If DR.Read Then
                ViewName = Trim(strViewName)
                FieldName = Trim(strFieldName)
                ' The typed getters need matching column types: Int16 for geometry, String for
                ' alignment, font name and flags, Double for size, and Byte for colour channels.
                ' Any other stored type makes the read throw.
                LeftPosition = DR.GetInt16(0)
                TopPositon = DR.GetInt16(1)
                Width = DR.GetInt16(2)
                Height = DR.GetInt16(3)
                ' Only the trimmed words Left and Right select Near and Far. Any other text,
                ' including an empty value, centres the field.
                If Trim(Trim(DR.GetString(4))) = "Left" Then
                    Alignment.Alignment = StringAlignment.Near
                ElseIf Trim(Trim(DR.GetString(4))) = "Right" Then
                    Alignment.Alignment = StringAlignment.Far
                Else
                    Alignment.Alignment = StringAlignment.Center
                End If
                Dim strFontName As String
                Dim sngFontSize As Single
                Dim strBold As String
                Dim strItalic As String
                Dim strUnderline As String
                Dim FontColourR As Byte
                Dim FontColourG As Byte
                Dim FontColourB As Byte
                FontColourR = DR.GetByte(10)
                FontColourG = DR.GetByte(11)
                FontColourB = DR.GetByte(12)
                Dim MyColor As Color
                ' Alpha is passed as 255, so only R, G and B come from the row. For example, 255, 0,
                ' 0 gives ARGB 0xFFFF0000.
                MyColor = Color.FromArgb(255, FontColourR, FontColourG, FontColourB)
                FColor = MyColor
                strFontName = Trim(DR.GetString(5))
                sngFontSize = DR.GetDouble(6)
                strBold = Trim(DR.GetString(7))
                strItalic = Trim(DR.GetString(8))
                strUnderline = Trim(DR.GetString(9))
                Dim fntlbl As System.Drawing.Font
                ' Combined flags are tested before single ones, and only Y counts as set. For
                ' example, Bold Y, Italic N and Underline Y fail the first two tests and match the
                ' third, giving Bold Or Underline.
                If Trim(strBold) = "Y" And Trim(strItalic) = "Y" And Trim(strUnderline) = "Y" Then
                    fntlbl = New Font(strFontName, sngFontSize, FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline)
                ElseIf Trim(strBold) = "Y" And Trim(strItalic) = "Y" Then
                    fntlbl = New Font(strFontName, sngFontSize, FontStyle.Bold Or FontStyle.Italic)
                ElseIf Trim(strBold) = "Y" And Trim(strUnderline) = "Y" Then
                    fntlbl = New Font(strFontName, sngFontSize, FontStyle.Bold Or FontStyle.Underline)
                ElseIf Trim(strUnderline) = "Y" And Trim(strItalic) = "Y" Then
                    fntlbl = New Font(strFontName, sngFontSize, FontStyle.Italic Or FontStyle.Underline)
                ElseIf Trim(strUnderline) = "Y" Then
                    fntlbl = New Font(strFontName, sngFontSize, FontStyle.Underline)
                ElseIf Trim(strBold) = "Y" Then
                    fntlbl = New Font(strFontName, sngFontSize, FontStyle.Bold)
                ElseIf Trim(strItalic) = "Y" Then
                    fntlbl = New Font(strFontName, sngFontSize, FontStyle.Italic)
                Else
                    ' This Font overload takes the size in points, while the fallback below
                    ' measures in pixels.
                    fntlbl = New Font(strFontName, sngFontSize, FontStyle.Regular)
                End If
                fntFont = fntlbl
            Else
                ' With no row, the empty names and -1 sizes let callers tell the layout is
                ' missing. Styling falls back to black text, Near alignment and Verdana at 12
                ' pixels.
                ViewName = ""
                FieldName = ""
                LeftPosition = -1
                TopPositon = -1
                Width = -1
                Height = -1
                Alignment.Alignment = StringAlignment.Near
                FColor = Color.FromArgb(255, 0, 0, 0)
                fntFont = New Drawing.Font("Verdana", 12, FontStyle.Regular, GraphicsUnit.Pixel)
            End If
            ocm = Nothing
            DR = Nothing
            ocn.Close()
        End Sub
    End Class
    ''' <summary>
    ''' Returns the trimmed value for a display label such as Student Name, or an empty string when
    ''' the label is unknown or no row matches.
    ''' </summary>
    Public Function getStudentFieldByRegNo(ByVal RegistrationNo As Int64, ByVal FieldName As String) As String
        Dim CN As Object = New OleDbConnection
        CN.ConnectionString = ConString
        CN.Open()
        Dim CM As OleDbCommand
        ' The registration number is joined in as a bare numeric literal. The join needs both
        ' Registration_No and SessionCode to match a P_StudentInPart row, so a student without one
        ' returns no row. The GetString ordinals below follow this select list, with StudentName
        ' at 2, MotherName at 19 and EnrollmentType at 27, so reordering it breaks them. When
        ' several rows match, only the first is read.
        CM = New OleDbCommand("Select P_Student.Registration_No," & _
        "Enrollment_No," & _
        "StudentName," & _
        "FatherName," & _
        "Address," & _
        "Location," & _
        "City," & _
        "State," & _
        "PIN," & _
        "Contact_No1," & _
        "Contact_No2," & _
        "email," & _
        "CourseCode," & _
        "P_Student.SessionCode," & _
        "Part_Seq_No," & _
        "PartSection," & _
        "HostelAlloted," & _
        "FormNoPrefix," & _
        "FormNo," & _
        "MotherName," & _
        "DOB," & _
        "Status," & _
        "Remark," & _
        "Gender," & _
        "Citizenship," & _
        "Religion," & _
        "Category," & _
        "EnrollmentType " & _
        "From P_Student,P_StudentInPart " & _
        "Where P_Student.Registration_no=" & RegistrationNo & " And P_Student.SessionCode=P_StudentInPart.SessionCode And P_Student.Registration_No=P_StudentInPart.Registration_No" _
         , CN)
        Dim DR As OleDbDataReader
        Dim retstr As String
        retstr = ""
        ' The query runs inside a branch only when the label needs a database value.
        If Trim(FieldName) = "Student Name" Then
            DR = CM.ExecuteReader
            If DR.Read Then
                retstr = Trim(DR.GetString(2))
            End If
        ElseIf Trim(FieldName) = "Father Name" Then
            DR = CM.ExecuteReader
            If DR.Read Then
                retstr = Trim(DR.GetString(3))
            End If
        ElseIf Trim(FieldName) = "Mother Name" Then
            DR = CM.ExecuteReader
            If DR.Read Then
                retstr = Trim(DR.GetString(19))
            End If
        ElseIf Trim(FieldName) = "Address" Then
            DR = CM.ExecuteReader
            If DR.Read Then
                ' Joins Address and Location with a space, then City and State with commas. For
                ' example, 12 Road, Park, Town and Region give 12 Road Park, Town, Region.
                retstr = Trim(DR.GetString(4)) & " " & Trim(DR.GetString(5)) & ", " & Trim(DR.GetString(6)) & ", " & Trim(DR.GetString(7))
            End If
        ElseIf Trim(FieldName) = "Permanent Address" Then
            DR = CM.ExecuteReader
            If DR.Read Then
                retstr = "***************"
            End If
        ElseIf Trim(FieldName) = "Course Code" Then
            DR = CM.ExecuteReader
            If DR.Read Then
                retstr = "***************"
            End If
        ElseIf Trim(FieldName) = "Course Name" Then
            DR = CM.ExecuteReader
            If DR.Read Then
                retstr = "***************"
            End If
        ElseIf Trim(FieldName) = "Course Part" Then
            DR = CM.ExecuteReader
            If DR.Read Then
                retstr = "***************"
            End If
        ElseIf Trim(FieldName) = "Section" Then
            DR = CM.ExecuteReader
            If DR.Read Then
                retstr = Trim(DR.GetString(15))
            End If
        ElseIf Trim(FieldName) = "Enrollment Type" Then
            DR = CM.ExecuteReader
            If DR.Read Then
                retstr = Trim(DR.GetString(27))
            End If
        ElseIf Trim(FieldName) = "Registration No." Then
            ' This value is taken from the argument without running the query, so it is returned
            ' even when no student row exists, and DR stays Nothing.
            retstr = RegistrationNo.ToString()
        ElseIf Trim(FieldName) = "Date of Birth" Then
            DR = CM.ExecuteReader
            If DR.Read Then
                ' The format gives a two-digit day, the abbreviated month name and a four-digit
                ' year, joined by hyphens.
                retstr = Format(DR.GetDateTime(20), "dd-MMM-yyyy")
            End If
        ElseIf Trim(FieldName) = "Gender" Then
            DR = CM.ExecuteReader
            If DR.Read Then
                retstr = Trim(DR.GetString(23))
            End If
        ElseIf Trim(FieldName) = "Email_ID" Then
            DR = CM.ExecuteReader
            If DR.Read Then
                retstr = Trim(DR.GetString(11))
            End If
        ElseIf Trim(FieldName) = "Contact Numbers" Then
            DR = CM.ExecuteReader
            If DR.Read Then
                ' When Contact_No1 is blank, only Contact_No2 is returned. When both are set, for
                ' example A and B, the result is A, B.
                If Trim(DR.GetString(9)) = "" Then
                    retstr = Trim(DR.GetString(10))
                Else
                    retstr = Trim(DR.GetString(9)) & ", " & Trim(DR.GetString(10))
                End If
            End If
        ElseIf Trim(FieldName) = "Enrollment No." Then
            DR = CM.ExecuteReader
            If DR.Read Then
                retstr = Trim(DR.GetString(1))
            End If
        ElseIf Trim(FieldName) = "Subjects" Then
            DR = CM.ExecuteReader
            If DR.Read Then
                retstr = "***********"
            End If
        ElseIf Trim(FieldName) = "Citizenship" Then
            DR = CM.ExecuteReader
            If DR.Read Then
                retstr = Trim(DR.GetString(24))
            End If
        ElseIf Trim(FieldName) = "Religion" Then
            DR = CM.ExecuteReader
            If DR.Read Then
                retstr = Trim(DR.GetString(25))
            End If
        ElseIf Trim(FieldName) = "Category" Then
            DR = CM.ExecuteReader
            If DR.Read Then
                retstr = Trim(DR.GetString(26))
            End If
        ElseIf Trim(FieldName) = "Previous College" Then
            DR = CM.ExecuteReader
            If DR.Read Then
                retstr = "*********"
            End If
        ElseIf Trim(FieldName) = "Student Photo" Then
            DR = CM.ExecuteReader
            If DR.Read Then
                retstr = "*************"
            End If
        ElseIf Trim(FieldName) = "Session" Then
            DR = CM.ExecuteReader
            If DR.Read Then
                retstr = "*****"
            End If
        End If
        ' DR is still Nothing for an unknown label or for Registration No., so this guard keeps
        ' Close from being called on a missing reader.
        If DR IsNot Nothing Then DR.Close()
        CN.Close()
        CM = Nothing
        DR = Nothing
        ' The result is returned by assigning it to the function name.
        getStudentFieldByRegNo = retstr
    End Function
End Module
