' Builds a student list for one course in the grid DGrid. Choosing a course loads its description
' and parts and prepares the semester choices. Choosing a part sets PartCSeqNo. A registration
' number is then checked against the chosen enrollment mode (Regular, Ex-Student or Private) and
' the student's row is added, or overwritten if already listed. Deleting a row and sorting the
' grid both renumber the serial column. Course and part must therefore be chosen before students
' are added.
Imports System.Data.OleDb
Partial Public Class frmNominalRole
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' One connection serves both queries and is closed in Finally even if a query throws. The
    ''' semester controls are set up only after the connection is closed.
    ''' </summary>
    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim cmdCourse As OleDb.OleDbCommand
        Dim ReadCourse As OleDbDataReader
        Dim ConCourse As Object = New OleDb.OleDbConnection
        ConCourse.ConnectionString = ConString
        ConCourse.Open()
        Try
        '---Get Course Description---
        cmdCourse = New OleDb.OleDbCommand("Select Course_Desc From P_Course Where CourseCode=?", ConCourse)
        cmdCourse.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        ' ExecuteScalar returns the first column of the first matching row, so only one
        ' description is used even if the course code repeats.
        txtCourseName.Text = Trim(cmdCourse.ExecuteScalar)

        cmdCourse = Nothing
        '------------------------------Get Course Parts------------------------------
        cmdCourse = New OleDb.OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", ConCourse)
        cmdCourse.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        ReadCourse = cmdCourse.ExecuteReader
        CmbCPart.Items.Clear()
        ' This resets PartSeqNo. The value the other handlers read is PartCSeqNo, which is set
        ' only when a part is chosen.
        PartSeqNo = 0
        ' Each row's Part value is added to the part combo in the order the reader returns it.
        Do While ReadCourse.Read '---Till End Of File---
            CmbCPart.Items.Add(Trim(ReadCourse.GetString(0)))
        Loop

        cmdCourse = Nothing
        ReadCourse = Nothing
        '
        Finally
        ConCourse.Close()
        End Try
        '
        If Trim(IsSemesterSystem(cmbCourseCode.Text)) = "Y" Then
            lblSemester.Enabled = True
            cmbSemester.Enabled = True
            cmbSemester.Items.Clear()
        Else
            lblSemester.Enabled = False
            cmbSemester.Enabled = False
            cmbSemester.Items.Clear()
            cmbSemester.Items.Add("0")
            cmbSemester.Text = "0"
        End If
    End Sub
    Private Sub cmbCPart_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCPart.SelectedValueChanged
        ' PartCSeqNo is the part number that AddStudentToList compares with the student's session
        ' and last part.
        PartCSeqNo = GetPartSeqNo(cmbCourseCode.Text, CmbCPart.Text)
        '
        If Trim(IsSemesterSystem(cmbCourseCode.Text)) = "Y" Then
            lblSemester.Enabled = True
            cmbSemester.Enabled = True
            cmbSemester.Items.Clear()
            ' Each part covers two semesters. For example, part sequence 2 offers semesters 3 and
            ' 4 and selects 3.
            cmbSemester.Items.Add(PartCSeqNo * 2 - 1)
            cmbSemester.Items.Add(PartCSeqNo * 2)
            cmbSemester.Text = PartCSeqNo * 2 - 1
        Else
            lblSemester.Enabled = False
            cmbSemester.Enabled = False
            cmbSemester.Items.Clear()
            cmbSemester.Items.Add("0")
            cmbSemester.Text = "0"
        End If
    End Sub
    Private Sub txtNoCP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNoCP.KeyPress
        ' The keystroke goes to GetDigit as a character code and comes back possibly changed. The
        ' same pattern is used for txtNoOP and txtRegNumber.
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        GetDigit(txtNoCP.Text, KeyAscii, CommonLibrary.Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        ' A code of zero means the key was rejected, so marking it handled keeps it out of the
        ' text box.
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtNoOP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNoOP.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        GetDigit(txtNoOP.Text, KeyAscii, CommonLibrary.Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub ExitPoint()
        Me.Close()
    End Sub
    Private Sub txtRegNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegNumber.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        GetDigit(txtRegNumber.Text, KeyAscii, CommonLibrary.Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub cmdAddToList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddToList.Click
        AddStudentToList(txtRegNumber.Text)
    End Sub
    ''' <summary>
    ''' Every check shows a message and exits before any database read, so an invalid student never
    ''' reaches the grid.
    ''' </summary>
    Private Sub AddStudentToList(ByVal strReg As String)
        If Trim(strReg) = "" Then
            MsgBox("First enter Registration Number of student (or press Ctrl+f to find) and then click on 'Add To List' button.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim ConStudent As Object
        Dim cmdStudent As OleDb.OleDbCommand
        Dim ReadStudent As OleDbDataReader
        '
        Dim StatusOfStudent As String = getStatusOfStudent(strReg)
        Dim EnrollmentTypeOfStudent As String = getEnrollmentTypeOfStudent(strReg)
        Dim I As Integer
        If Trim(StatusOfStudent) = "" Then
            MsgBox("Registration Number does not exists. press Ctrl+f to find.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        '
        If rdbRegular.Checked = True Then
            If GetSessionCodeOfStudent(strReg, PartCSeqNo) <> SessionCode Then
                MsgBox("Student does not enrolled in session " & GetSessionDesciption(SessionCode), MsgBoxStyle.Critical)
                Exit Sub
            End If
            If Trim(StatusOfStudent) <> "Continue" Then
                MsgBox("Student status must be 'Continue'. Go to 'Student Profile'->'Admission Form' menu to change it.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            If Trim(EnrollmentTypeOfStudent) <> "Regular" Then
                MsgBox("Student enrollment type must be 'Regular'. Go to 'Student Profile'->'Admission Form' menu to change it.", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If
        If rdbExStudent.Checked = True Then
            If Trim(StatusOfStudent) <> "Fail" Then
                MsgBox("Student status must be 'Fail'. Go to 'Student Profile'->'Admission Form' menu to change it.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            If Trim(EnrollmentTypeOfStudent) <> "Regular" Then
                MsgBox("Student enrollment type must be 'Regular'. Go to 'Student Profile'->'Admission Form' menu to change it.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' Ex-students must have the selected part as their last part, so a failed student can
            ' be listed only for the part they failed in.
            If GetLastPartSeqNoOfStudent(strReg) <> PartCSeqNo Then
                MsgBox("Student does not belong to " & CmbCPart.Text, MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If
        If rdbPrivate.Checked = True Then
            If GetLastPartSeqNoOfStudent(strReg) <> PartCSeqNo Then
                MsgBox("Student does not belong to " & CmbCPart.Text, MsgBoxStyle.Critical)
                Exit Sub
            End If
            If Trim(EnrollmentTypeOfStudent) <> "Private" Then
                MsgBox("Student enrollment type must be 'Private'. Go to 'Student Profile'->'Admission Form' menu to change it.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' Private students may have any status except Left or Complete.
            If Trim(StatusOfStudent) = "Left" Or Trim(StatusOfStudent) = "Complete" Then
                MsgBox("Student has eighter left the college or completed their course. Go to 'Student Profile'->'Admission Form' menu to change it.", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If
        ConStudent = New OleDb.OleDbConnection
        ConStudent.ConnectionString = ConString
        ConStudent.Open()
        Try
        '
        cmdStudent = New OleDb.OleDbCommand("Select StudentName,FatherName,MotherName,Enrollment_No,Gender,Category From P_Student Where CourseCode=? And Registration_No=?", ConStudent)
        cmdStudent.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        cmdStudent.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", strReg))
        ReadStudent = cmdStudent.ExecuteReader
        If ReadStudent.Read = True Then
            I = 0
            ' This is a linear search of column 4 for the registration number. If it is found,
            ' that row is overwritten instead of adding a duplicate.
            Do Until I >= DGrid.RowCount
                If Trim(DGrid.Item(4, I).Value) = Trim(strReg) Then
                    Exit Do
                End If
                I = I + 1
            Loop
            If I >= DGrid.RowCount Then
                DGrid.RowCount = DGrid.RowCount + 1
                I = DGrid.RowCount - 1
            End If
            ' The reader's column order follows the SELECT list. The grid gets Gender in 0,
            ' Category in 1, MotherName in 2, serial in 3, registration in 4, StudentName in 5,
            ' FatherName in 6, Enrollment_No in 7, roll number in 8 and form number in 9.
            DGrid.Item(0, I).Value = ReadStudent.GetString(4)
            DGrid.Item(1, I).Value = ReadStudent.GetString(5)
            DGrid.Item(2, I).Value = ReadStudent.GetString(2)
            ' The serial number is the row index plus one. For example, the third row gets 3.
            DGrid.Item(3, I).Value = I + 1
            DGrid.Item(4, I).Value = strReg
            DGrid.Item(5, I).Value = ReadStudent.GetString(0)
            DGrid.Item(6, I).Value = ReadStudent.GetString(1)
            DGrid.Item(7, I).Value = ReadStudent.GetString(3)
            DGrid.Item(8, I).Value = getRollNoOfStudent(strReg, PartCSeqNo, 0)
            DGrid.Item(9, I).Value = Trim(txtFormNo.Text)
            OldUnsavedEnv()
        Else

            MsgBox("Students Does Not Belongs To The Selected Course.", MsgBoxStyle.Critical)
        End If
        cmdStudent = Nothing
        ReadStudent = Nothing
        Finally
        ConStudent.Close()
        End Try

    End Sub

    Private Sub cmdDelFromList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelFromList.Click
        Dim I As Integer = 0
        Do While I < DGrid.RowCount
            ' Only the first row matching the registration number is removed.
            If Trim(DGrid.Item(4, I).Value) = Trim(txtRegNumber.Text) Then
                DGrid.Rows.RemoveAt(I)
                OldUnsavedEnv()
                Exit Do
            End If
            I = I + 1
        Loop
        ' The serial column is renumbered after a delete. For example, removing row 2 of 4 leaves
        ' serials 1, 2, 3.
        I = 0
        Do While I < DGrid.RowCount
            DGrid.Item(3, I).Value = I + 1
            I = I + 1
        Loop
    End Sub
    Private Sub DGrid_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGrid.Sorted
        Dim I As Integer
        Do While I < DGrid.RowCount
            DGrid.Item(3, I).Value = I + 1
            I = I + 1
        Loop

    End Sub
    Private Sub SetDGreed()
        With DGrid
            ' The ten columns match the layout that AddStudentToList fills, and all existing rows
            ' are cleared.
            .ColumnCount = 10
            .RowCount = 0
        End With
    End Sub
#End Region

End Class
