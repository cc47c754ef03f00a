' Counts the students on a nominal roll, switches the form between three editing modes, tracks the
' chosen roll type and bulk-adds matching students. Each database routine opens its own
' OleDbConnection from ConString, runs one query and closes it again. The two count functions take
' the roll's reference number from cmbReferenceID, so a reference must be selected before they are
' called. NewEnv, OldUnsavedEnv and OldSavedEnv each set the same thirteen controls and differ
' only in which are enabled. cmdAddAllStudents_Click reads the radio buttons directly rather than
' strNominalRollType and passes each registration number it finds to AddStudentToList.
Imports System.Data.OleDb
Partial Public Class frmNominalRole
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Joins P_Student to P_NominalRollDetails on Registration_No=RegNo and counts the rows for the
    ''' selected roll with the given category and gender. A failure returns 0 after showing the
    ''' message.
    ''' </summary>
    Public Function GetNoOfStudentsInCategory(ByVal Category As String, ByVal Gender As String) As Integer
        Dim Conn As Object = New OleDbConnection
        Conn.ConnectionString = ConString
        Conn.open()
        Dim Cmd As New OleDbCommand("Select Count(Category) From P_Student,P_NominalRollDetails Where Registration_No=RegNo And RefNo=? And Category=? And Gender=?", Conn)
        ' OleDb binds ? markers by position, not by name, so these Adds must stay in the order
        ' RefNo, Category, Gender.
        Cmd.Parameters.Add(New OleDbParameter("@RefNo", Trim(cmbReferenceID.Text)))
        Cmd.Parameters.Add(New OleDbParameter("@Category", Trim(Category)))
        Cmd.Parameters.Add(New OleDbParameter("@Gender", Trim(Gender)))
        Try
            ' A Count query returns a single number, which is converted implicitly to the Integer
            ' result.
            GetNoOfStudentsInCategory = Cmd.ExecuteScalar
        Catch exp As Exception
            ' Any failure is reported as 0 with a message, like GetNoOfStudentsOfSubject.
            GetNoOfStudentsInCategory = 0
            MsgBox(exp.Message)
        End Try

        Conn.Close()
    End Function
    ''' <summary>
    ''' Counts the students on the selected roll who chose SubjectCode in CourseCode at the given
    ''' part and are of the given gender.
    ''' </summary>
    Public Function GetNoOfStudentsOfSubject(ByVal SubjectCode As String, ByVal Gender As String, ByVal CourseCode As String, ByVal PartSeqNo As Byte) As Integer
        Dim Conn As Object = New OleDbConnection
        Conn.ConnectionString = ConString
        Conn.open()
        ' PartSeqNo is a Byte, so only a number from 0 to 255 is written into the text. The IN
        ' subquery limits the count to students on this roll. Parameters bind in the order
        ' CourseCode, SubjectCode, Gender, RefNo.
        Dim Cmd As New OleDbCommand("Select Count(SubjectCode) From P_Student,P_StudentInPart,P_SubjectsChoosen Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.Registration_No=P_SubjectsChoosen.Registration_No And CourseCode=? And P_StudentInPart.Part_Seq_No=" & PartSeqNo & " And SubjectCode=? And Gender=? And P_Student.Registration_No In (Select RegNo From P_NominalRollDetails Where RefNo=?)", Conn)
        Cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(CourseCode)))
        Cmd.Parameters.Add(New OleDbParameter("@SubjectCode", Trim(SubjectCode)))
        Cmd.Parameters.Add(New OleDbParameter("@Gender", Trim(Gender)))
        Cmd.Parameters.Add(New OleDbParameter("@RefNo", Trim(cmbReferenceID.Text)))
        Try
            GetNoOfStudentsOfSubject = Cmd.ExecuteScalar
        Catch exp As Exception
            GetNoOfStudentsOfSubject = 0
            MsgBox(exp.Message)
        End Try
        ' Close sits after the Try block, so it runs after both a successful and a caught failed
        ' query.
        Conn.Close()
    End Function
    ''' <summary>
    ''' New-roll mode: the course, part, semester and student criteria are editable and the list can
    ''' be saved. Reference choice and all bill, print and send actions stay off.
    ''' </summary>
    Private Sub NewEnv()
        cmbCourseCode.Enabled = True
        CmbCPart.Enabled = True
        cmbSemester.Enabled = True
        grpForStudents.Enabled = True
        cmbReferenceID.Enabled = False
        cmdShowBill.Enabled = False
        cmdSave.Enabled = True
        txtRegNumber.Enabled = True
        cmdDelFromList.Enabled = True
        cmdAddToList.Enabled = True
        grpPrintSetup.Enabled = False
        cmdSend.Enabled = False
        cmdSetup.Enabled = False
    End Sub
    ''' <summary>
    ''' Existing but unsaved roll: the criteria are locked, a reference can be chosen, and the list
    ''' can be edited and saved. Output actions stay off until the roll is saved.
    ''' </summary>
    Private Sub OldUnsavedEnv()
        cmbCourseCode.Enabled = False
        CmbCPart.Enabled = False
        cmbSemester.Enabled = False
        grpForStudents.Enabled = False
        cmbReferenceID.Enabled = True
        cmdShowBill.Enabled = False
        cmdSave.Enabled = True
        txtRegNumber.Enabled = True
        cmdDelFromList.Enabled = True
        cmdAddToList.Enabled = True
        grpPrintSetup.Enabled = False
        cmdSend.Enabled = False
        cmdSetup.Enabled = False
    End Sub
    ''' <summary>
    ''' Saved roll: saving is off, and the bill, print setup, send and setup actions are enabled.
    ''' The list itself remains editable.
    ''' </summary>
    Private Sub OldSavedEnv()
        cmbCourseCode.Enabled = False
        CmbCPart.Enabled = False
        cmbSemester.Enabled = False
        grpForStudents.Enabled = False
        cmbReferenceID.Enabled = True
        cmdShowBill.Enabled = True
        cmdSave.Enabled = False
        txtRegNumber.Enabled = True
        cmdDelFromList.Enabled = True
        cmdAddToList.Enabled = True
        grpPrintSetup.Enabled = True
        cmdSend.Enabled = True
        cmdSetup.Enabled = True
    End Sub

    Private Sub cmbReferenceID_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbReferenceID.SelectedValueChanged

        ' Any change of reference turns the bill button on, even after OldUnsavedEnv has turned it
        ' off.
        cmdShowBill.Enabled = True
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on the button being cleared as well as on the one being set, so all
    ''' three handlers share this logic and read the current state. PRIVATE is the fallback when
    ''' neither of the other two is checked.
    ''' </summary>
    Private Sub rdbRegular_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbRegular.CheckedChanged
        If rdbRegular.Checked = True Then
            strNominalRollType = "REGULAR"
        ElseIf rdbExStudent.Checked = True Then
            strNominalRollType = "Ex.STUDENTS"
        Else
            strNominalRollType = "PRIVATE"

        End If
    End Sub

    Private Sub rdbExStudent_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbExStudent.CheckedChanged
        If rdbRegular.Checked = True Then
            strNominalRollType = "REGULAR"
        ElseIf rdbExStudent.Checked = True Then
            strNominalRollType = "Ex.STUDENTS"
        Else
            strNominalRollType = "PRIVATE"

        End If
    End Sub


    Private Sub rdbPrivate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbPrivate.CheckedChanged
        If rdbRegular.Checked = True Then
            strNominalRollType = "REGULAR"
        ElseIf rdbExStudent.Checked = True Then
            strNominalRollType = "Ex.STUDENTS"
        Else
            strNominalRollType = "PRIVATE"

        End If
    End Sub


    ''' <summary>
    ''' Each If block runs independently for its checked radio button. Each uses the course text and
    ''' PartCSeqNo, with its own connection and reader.
    ''' </summary>
    Private Sub cmdAddAllStudents_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddAllStudents.Click
        If rdbRegular.Checked = True Then
            Dim Con1 As Object = New OleDbConnection
            Con1.ConnectionString = ConString
            Con1.Open()
            ' Only the regular branch filters by session, and SessionCode is written into the SQL
            ' text. It selects students with Status Continue and Regular enrollment.
            Dim Cmd1 As OleDbCommand = New OleDbCommand("Select Distinct P_Student.Registration_No From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=" & SessionCode & " And CourseCode=? And Part_Seq_No=? And Status=? And EnrollmentType=?", Con1)
            Cmd1.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            Cmd1.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartCSeqNo))
            Cmd1.Parameters.Add(New OleDbParameter("@Status", "Continue"))
            Cmd1.Parameters.Add(New OleDbParameter("@EnrollmentType", "Regular"))
            Dim Dar1 As OleDbDataReader
            Dar1 = Cmd1.ExecuteReader
            While Dar1.Read
                ' GetInt64 requires the registration number column to hold 64-bit integers. The
                ' number is passed to AddStudentToList as text.
                AddStudentToList(Dar1.GetInt64(0).ToString)
            End While
            Cmd1 = Nothing
            Dar1 = Nothing
            Con1.Close()
        End If
        If rdbExStudent.Checked = True Then
            Dim Con1 As Object = New OleDbConnection
            Con1.ConnectionString = ConString
            Con1.Open()
            ' Ex-students are those with Regular enrollment and Status Fail in this course and
            ' part, from any session.
            Dim Cmd1 As OleDbCommand = New OleDbCommand("Select Distinct P_Student.Registration_No From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No And CourseCode=? And Part_Seq_No=? And Status=? And EnrollmentType=?", Con1)
            Cmd1.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            Cmd1.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartCSeqNo))
            Cmd1.Parameters.Add(New OleDbParameter("@Status", "Fail"))
            Cmd1.Parameters.Add(New OleDbParameter("@EnrollmentType", "Regular"))
            Dim Dar1 As OleDbDataReader
            Dar1 = Cmd1.ExecuteReader
            While Dar1.Read
                ' Keeps only students whose latest part is this part. A student who failed part 1
                ' and is now in part 2 has a latest part of 2, so with PartCSeqNo=1 they are
                ' skipped.
                If GetLastPartSeqNoOfStudent(Dar1.GetInt64(0)) = PartCSeqNo Then
                    AddStudentToList(Dar1.GetInt64(0).ToString)
                End If
            End While
            Cmd1 = Nothing
            Dar1 = Nothing
            Con1.Close()
        End If
        If rdbPrivate.Checked = True Then
            Dim Con1 As Object = New OleDbConnection
            Con1.ConnectionString = ConString
            Con1.Open()
            ' Private students are those with any status except Left and Complete. Both @Status
            ' parameters share one name, but binding by position still fills the two ? markers in
            ' order.
            Dim Cmd1 As OleDbCommand = New OleDbCommand("Select Distinct P_Student.Registration_No From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No And CourseCode=? And Part_Seq_No=? And (Status <> ? And Status <> ?) And EnrollmentType=?", Con1)
            Cmd1.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            Cmd1.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartCSeqNo))
            Cmd1.Parameters.Add(New OleDbParameter("@Status", "Left"))
            Cmd1.Parameters.Add(New OleDbParameter("@Status", "Complete"))
            Cmd1.Parameters.Add(New OleDbParameter("@EnrollmentType", "Private"))
            Dim Dar1 As OleDbDataReader
            Dar1 = Cmd1.ExecuteReader
            While Dar1.Read
                ' The same latest-part check as for ex-students stops students who have since
                ' moved on from being added.
                If GetLastPartSeqNoOfStudent(Dar1.GetInt64(0)) = PartCSeqNo Then
                    AddStudentToList(Dar1.GetInt64(0).ToString)
                End If
            End While
            Cmd1 = Nothing
            Dar1 = Nothing
            Con1.Close()
        End If
    End Sub
End Class
