Imports System.Data.OleDb

''' <summary>
''' A day's attendance of one class (course, part and section of the current session). A student
''' marked present has a row of that date in P_DailyAttendanceEntry; one marked absent has none.
''' frmAttendanceRegister reads these rows back.
''' </summary>
Public Class frmDailyAttendanceSheet
    Private Perm As New PermissionOnCCC(1060)
    Dim PartSeqNo As Byte

    Private Sub frmDailyAttendanceSheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim myCommand As OleDbCommand
        Dim myConnection As New OleDbConnection
        Dim myReader As OleDbDataReader
        myConnection.ConnectionString = ConString
        myConnection.Open()
        MdiParent = MDIParent1

        myCommand = New OleDbCommand("Select CourseCode From P_Course Where Active='Y'", myConnection)
        myReader = myCommand.ExecuteReader
        While myReader.Read = True
            cmbCourseCode.Items.Add(Trim(myReader.GetString(0)))
        End While
        myCommand = Nothing
        myReader = Nothing

        dtDate.Value = G__CUR_DATE
        Grid.Rows = 1
        Grid.Visible = False
        myConnection.Close()
    End Sub

    Private Sub frmDailyAttendanceSheet_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' In the grid, Enter is the grid's own key (it moves down), so only other controls tab on.
        If KeyAscii = vbKeyEscape Then
            ExitPoint()
        ElseIf KeyAscii = vbKeyReturn And Not Grid.Focused Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtSection_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSection.LostFocus
        ' Sections are stored upper-cased in PartSection.
        txtSection.Text = UCase(txtSection.Text)
    End Sub

    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim myConnection As New OleDbConnection
        Dim myCommand As OleDbCommand
        Dim myReader As OleDbDataReader
        myConnection.ConnectionString = ConString
        myConnection.Open()

        myCommand = New OleDbCommand("Select Course_Desc From P_Course Where CourseCode=?", myConnection)
        myCommand.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        txtCourseName.Text = Trim(myCommand.ExecuteScalar)

        myCommand = New OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", myConnection)
        myCommand.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        myReader = myCommand.ExecuteReader
        cmbPart.Items.Clear()
        PartSeqNo = 0
        While myReader.Read = True
            cmbPart.Items.Add(Trim(myReader.GetString(0)))
        End While
        myCommand = Nothing
        myReader = Nothing
        myConnection.Close()
    End Sub

    Private Sub cmbPart_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPart.SelectedValueChanged
        PartSeqNo = GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text)
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub

    ''' <summary>
    ''' Lists the class's continuing students with the day's mark: P or A as stored when the day
    ''' has entries for the class, and P for everyone on a day not entered yet.
    ''' </summary>
    Private Sub cmdShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        Dim myConnection As New OleDbConnection
        Dim myCommand As OleDbCommand
        Dim myReader As OleDbDataReader
        Dim bDayEntered As Boolean
        myConnection.ConnectionString = ConString
        myConnection.Open()

        Grid.Clear()
        Grid.Rows = 1
        Grid.Cols = 5
        Grid.FixedRows = 1
        Grid.FixedCols = 0
        Grid.TextMatrix(0, 0) = "Sr.No."
        Grid.TextMatrix(0, 1) = "Reg. No."
        Grid.TextMatrix(0, 2) = "Student Name"
        Grid.TextMatrix(0, 3) = "Father Name"
        Grid.TextMatrix(0, 4) = "P / A"
        Grid.ColWidth(0) = 600
        Grid.ColWidth(1) = 1000
        Grid.ColWidth(2) = 2500
        Grid.ColWidth(3) = 2500
        Grid.ColWidth(4) = 700

        bDayEntered = GetTotalAttendanceDays(G__CUR_SESSIONCODE, dtDate.Value.Date, dtDate.Value.Date, cmbCourseCode.Text, PartSeqNo, txtSection.Text) > 0
        myCommand = New OleDbCommand("Select P_Student.Registration_No,StudentName,FatherName From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=? And CourseCode=? And Part_Seq_No=? And PartSection=? And Status='Continue' Order By P_Student.Registration_No", myConnection)
        myCommand.Parameters.Add(New OleDbParameter("@SessionCode", G__CUR_SESSIONCODE))
        myCommand.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        myCommand.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
        myCommand.Parameters.Add(New OleDbParameter("@PartSection", Trim(txtSection.Text)))
        myReader = myCommand.ExecuteReader
        Do While myReader.Read
            Grid.Rows = Grid.Rows + 1
            Grid.TextMatrix(Grid.Rows - 1, 0) = Grid.Rows - 1
            Grid.TextMatrix(Grid.Rows - 1, 1) = myReader.GetInt64(0)
            Grid.TextMatrix(Grid.Rows - 1, 2) = myReader.GetString(1)
            Grid.TextMatrix(Grid.Rows - 1, 3) = myReader.GetString(2)
            If bDayEntered = False OrElse IsStudentPresent(myReader.GetInt64(0), dtDate.Value) Then
                Grid.TextMatrix(Grid.Rows - 1, 4) = "P"
            Else
                Grid.TextMatrix(Grid.Rows - 1, 4) = "A"
            End If
        Loop
        myCommand = Nothing
        myReader = Nothing
        myConnection.Close()

        If Grid.Rows <= 1 Then
            MsgBox("No any Students within selected course.", MsgBoxStyle.Critical)
            Grid.Visible = False
            Exit Sub
        End If
        Grid.Visible = True
        Grid.Row = 1
        Grid.Col = 4
        Grid.Focus()
    End Sub

    ''' <summary>
    ''' P or A sets the current student's mark and moves to the next student; any other key is
    ''' dropped.
    ''' </summary>
    Private Sub Grid_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid.KeyPressEvent
        Dim strKey As String = UCase(Chr(e.keyAscii))
        If (strKey = "P" Or strKey = "A") And Grid.Row >= Grid.FixedRows Then
            Grid.TextMatrix(Grid.Row, 4) = strKey
            If Grid.Row < Grid.Rows - 1 Then Grid.Row = Grid.Row + 1
        End If
        If e.keyAscii <> vbKeyReturn Then e.keyAscii = 0
    End Sub

    Private Sub Grid_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.DblClick
        If Grid.Row >= Grid.FixedRows Then
            Grid.TextMatrix(Grid.Row, 4) = IIf(Grid.TextMatrix(Grid.Row, 4) = "P", "A", "P")
        End If
    End Sub

    ''' <summary>
    ''' Replaces the day's entries of the listed students in one transaction: every listed
    ''' student's row of the date is removed and one is written for each student marked P.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim myConnection As Object = New OleDbConnection
        Dim myCommand As OleDbCommand
        Dim Trans As OleDbTransaction
        Dim lngRow As Long

        If Perm.AddNew <> "Y" Then
            MsgBox("You are not authorised to enter attendance.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Grid.Rows <= 1 Then
            MsgBox("Show the students of a class first.", MsgBoxStyle.Information)
            Exit Sub
        End If

        myConnection.ConnectionString = ConString
        myConnection.Open()
        Trans = myConnection.BeginTransaction
        Try
            For lngRow = 1 To Grid.Rows - 1
                myCommand = New OleDbCommand("Delete From P_DailyAttendanceEntry Where AttendanceDate=? And RegNo=?", myConnection)
                myCommand.Parameters.Add(New OleDbParameter("@AttendanceDate", Format(dtDate.Value, "dd-MMM-yyyy")))
                myCommand.Parameters.Add(New OleDbParameter("@RegNo", CLng(Grid.TextMatrix(lngRow, 1))))
                myCommand.Transaction = Trans
                myCommand.ExecuteNonQuery()
                If Trim(Grid.TextMatrix(lngRow, 4)) = "P" Then
                    myCommand = New OleDbCommand("Insert Into P_DailyAttendanceEntry (AttendanceDate,RegNo) Values (?,?)", myConnection)
                    myCommand.Parameters.Add(New OleDbParameter("@AttendanceDate", Format(dtDate.Value, "dd-MMM-yyyy")))
                    myCommand.Parameters.Add(New OleDbParameter("@RegNo", CLng(Grid.TextMatrix(lngRow, 1))))
                    myCommand.Transaction = Trans
                    myCommand.ExecuteNonQuery()
                End If
            Next
            Trans.Commit()
            MsgBox("Attendance Saved.", MsgBoxStyle.Information)
        Catch ex As Exception
            Trans.Rollback()
            MsgBox(ex.Message)
            MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
        End Try
        myConnection.Close()
    End Sub
End Class
