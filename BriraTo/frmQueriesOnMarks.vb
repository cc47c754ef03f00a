' Looks up a student by registration or enrollment number for a chosen session, builds a grid of
' that student's marks per subject and exam, and can export the grid to an Excel sheet. Leaving a
' number box calls PrintData, which fills the student fields and sets strCourseCode and
' BytePartSeqNo. It then calls SetGrid, which lays out the headers and calls filDataInGrid to fill
' marks and setTotalInGrid to fill totals. The Excel export reads only from the grid, so a student
' must be loaded first. Each database method opens and closes its own connection from ConString.
Option Explicit On 

Imports CommonLibrary
Imports DatabaseLibrary


Public Class frmQueriesOnMarks
    ''' <summary>
    ''' Perm.Print must equal "Y" before cmdSendToExcel_Click allows the Excel export.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(925)
    Dim SessionCode As Byte
    Dim strCond As String
    ''' <summary>
    ''' strCourseCode and BytePartSeqNo are set by PrintData and read by SetGrid, so PrintData must
    ''' succeed before the grid is built.
    ''' </summary>
    Dim strCourseCode As String
    Dim BytePartSeqNo As Byte

    Private Sub frmQueriesOnMarks_Load(ByVal sender As System.Object, _
         ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Conn As Object = New OleDb.OleDbConnection
        Conn.ConnectionString = ConString
        Conn.Open()

        Me.MdiParent = MDIParent1

        Dim Comm As OleDb.OleDbCommand = New OleDb.OleDbCommand("Select SessionCode From P_Session", Conn)
        Dim Rdr As OleDb.OleDbDataReader = Comm.ExecuteReader()
        ' Every session code is added as a byte, then the combo text is set to the current global
        ' session.
        cmbSessionCode.Items.Clear()
        While Rdr.Read()
            cmbSessionCode.Items.Add(Rdr.GetByte(0))
        End While
        Comm = Nothing
        cmbSessionCode.Text = CStr(G__CUR_SESSIONCODE)
        txtSessionDescription.Text = G__CUR_SESSIONDESC
        Comm = Nothing
        Rdr = Nothing
        ' rdbRegNo is checked last, so its CheckedChanged handler enables txtRegNo and disables
        ' txtEnrollmentNo, making registration number the starting search key.
        rdbEnrollmentNo.Checked = True
        rdbRegNo.Checked = True
        Conn.Close()
        Grid.Visible = False
    End Sub

    Private Sub frmQueriesOnMarks_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KPA As Short
        KPA = CShort(Asc(e.KeyChar))
        ' Escape closes the form, and Enter is turned into Tab so Enter moves focus to the next
        ' field.
        If KPA = Keys.Escape Then
            ExitPoint()
        ElseIf KPA = Keys.Return Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KPA)
        If KPA = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmbSessionCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSessionCode.SelectedValueChanged
        Dim Conn As Object = New OleDb.OleDbConnection
        Conn.ConnectionString = ConString
        Conn.open()

        ' OleDb binds ? placeholders by the order parameters are added, not by their names.
        Dim Comm As OleDb.OleDbCommand = New OleDb.OleDbCommand("Select SessionDesc From P_Session Where SessionCode=?", Conn)
        Comm.Parameters.Add(New OleDb.OleDbParameter("@SessionCode", Trim(Me.cmbSessionCode.Text)))
        ' A blank session text skips the query and leaves the previous description in place.
        If (Trim(cmbSessionCode.Text) <> "") Then
            Me.txtSessionDescription.Text = Trim(CStr(Comm.ExecuteScalar))
        End If

        Comm = Nothing
        Conn.Close()
    End Sub

    Private Sub cmdSendToExcel_Click(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles cmdSendToExcel.Click
        ' Only the first tab exports; the export also needs print permission.
        If (Trim(TabControl1.SelectedTab.Name) = "TabPage1") Then
            If (Perm.Print = "Y") Then
                QueryOnReceiptVoucher()
            Else
                MsgBox("You are not authorised to print the result of query on marks.", _
                  MsgBoxStyle.Information)
            End If
        ElseIf (Trim(TabControl1.SelectedTab.Name) = "TabPage2") Then

        End If

    End Sub

    Private Sub SetGrid()
        Dim Conn As Object = New OleDb.OleDbConnection
        Conn.ConnectionString = ConString
        Conn.open()
        ' Layout: rows 1–3 of each exam column hold ExamSeqID, ExamType and ExamName, and row 4
        ' holds captions. Column 3 holds the subject code and column 4 the subject name. Subject
        ' rows start at row 5. Each exam takes two columns from column 5 on: Max.Marks, then
        ' Obt.Marks.
        Grid.Clear()
        Grid.Rows = 6
        Grid.Cols = 6

        Grid.TextMatrix(4, 3) = "Sub.Code"
        Grid.TextMatrix(4, 4) = "Subject Name"

        Dim Comm As OleDb.OleDbCommand = New OleDb.OleDbCommand("Select Distinct SubjectCode From P_Exams,P_ExamSubjects Where P_Exams.ExamSeqID=P_ExamSubjects.ExamSeqID And SessionCode=? And CourseCode=? And Part_Seq_No=? Order By SubjectCode", Conn)
        Comm.Parameters.Add(New OleDb.OleDbParameter("@SessionCode", Trim(Me.cmbSessionCode.Text)))
        Comm.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(strCourseCode)))
        Comm.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", BytePartSeqNo))
        Dim Rdr As OleDb.OleDbDataReader = Comm.ExecuteReader()
        ' Rows grows by one per subject, so one spare row always follows the last subject and
        ' receives "TOTAL:->". With no subjects, TOTAL lands in row 5.
        Dim r2 As Integer = 5
        While (Rdr.Read())

            Grid.TextMatrix(r2, 3) = Rdr.GetString(0)
            Grid.TextMatrix(r2, 4) = GetSubjectDescToCode(strCourseCode, BytePartSeqNo, Rdr.GetString(0))
            Grid.Rows = Grid.Rows + 1
            r2 = r2 + 1
        End While
        Comm = Nothing
        Rdr = Nothing
        Grid.TextMatrix(r2, 4) = "TOTAL:->"

        Comm = New OleDb.OleDbCommand("Select ExamSeqID,ExamName,ExamType From P_Exams Where SessionCode=?  And CourseCode=? And Part_Seq_No=? Order By ExamSeqID", Conn)
        Comm.Parameters.Add(New OleDb.OleDbParameter("@SessionCode", Trim(Me.cmbSessionCode.Text)))
        Comm.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(strCourseCode)))
        Comm.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", BytePartSeqNo))
        Rdr = Comm.ExecuteReader()
        Dim r1 As Integer = 5
        While (Rdr.Read())
            ' ExamSeqID is stored as text in row 1, and filDataInGrid reads it back with CLng to
            ' look up marks.
            Grid.TextMatrix(1, r1) = CStr(Rdr.GetInt64(0))
            Grid.TextMatrix(2, r1) = Rdr.GetString(2)
            Grid.TextMatrix(3, r1) = Rdr.GetString(1)
            Grid.ColWidth(r1) = 1000
            Grid.TextMatrix(4, r1) = "Max.Marks"
            Grid.Cols = Grid.Cols + 1
            Grid.TextMatrix(4, r1 + 1) = "Obt.Marks"
            Grid.ColWidth(r1) = 1000
            Grid.Cols = Grid.Cols + 1
            r1 = r1 + 2
        End While
        Comm = Nothing
        Rdr = Nothing
        ' The starting six columns already include column 5, so the loop leaves one surplus
        ' column. For one exam, Cols goes 6 → 8 and is cut to 7, covering columns 5 and 6.
        If Grid.Cols > Grid.FixedCols + 1 Then Grid.Cols = Grid.Cols - 1
        filDataInGrid()
        Conn.Close()
    End Sub

    Private Sub filDataInGrid()

        Dim i As Integer, j As Integer
        Dim m As Double, n As Double
        ' The step of 2 visits only the Max.Marks column of each exam, starting at FixedCols, so
        ' the grid's fixed columns must end at column 5. Rows stop at Rows-2 so the TOTAL row is
        ' left alone.
        For i = Grid.FixedCols To Grid.Cols - 1 Step 2
            For j = Grid.FixedRows To Grid.Rows - 2
                n = GetMaxMarks(CLng(Grid.TextMatrix(1, i)), Grid.TextMatrix(j, 3))
                Grid.TextMatrix(j, i) = CStr(n)
                ' txtRegNo is always filled by PrintData from the student record, even when the
                ' search was by enrollment number.
                m = getMarksOfStudent(CLng(txtRegNo.Text), CLng(Grid.TextMatrix(1, i)), Grid.TextMatrix(j, 3))

                ' Two sentinel values from getMarksOfStudent become "A" or a blank cell.
                ' setTotalInGrid skips both when summing.
                If m = -999999 Then
                    Grid.TextMatrix(j, i + 1) = "A"
                ElseIf m = -888888 Then
                    Grid.TextMatrix(j, i + 1) = ""
                Else
                    Grid.TextMatrix(j, i + 1) = CStr(m)
                End If
            Next j
        Next i
        ' Every column from FixedCols is totalled, both Max.Marks and Obt.Marks.
        For i = Grid.FixedCols To Grid.Cols - 1
            setTotalInGrid(i)
        Next i


    End Sub

    Private Sub setTotalInGrid(ByVal cc As Integer)
        Dim i As Integer
        Dim Sum As Double
        Dim MarksObtained As Boolean = False

        ' Val sums only the non-"A", non-blank cells. Example: 45, A, 30 gives 75. If every cell
        ' is "A" or blank, the total is left blank rather than 0.
        For i = Grid.FixedRows To Grid.Rows - 2
            If Not ((UCase(Trim(Grid.TextMatrix(i, cc))) = "A") Or (Trim(Grid.TextMatrix(i, cc)) = "")) Then
                Sum = Sum + Val(Grid.TextMatrix(i, cc))
                MarksObtained = True
            End If
        Next i
        If MarksObtained = True Then
            Grid.TextMatrix(Grid.Rows - 1, cc) = CStr(Sum)
        Else
            Grid.TextMatrix(Grid.Rows - 1, cc) = ""
        End If

    End Sub

    Private Sub QueryOnReceiptVoucher()
        Dim c As Long, r As Long

        Dim XL As New Excel.Application
        Dim Conn As Object = New OleDb.OleDbConnection
        Conn.ConnectionString = ConString
        Conn.Open()
        XL.Caption = "Marks Sheet"
        XL.Workbooks.Add()


        XL.Cells.Range("A7").ColumnWidth = 10
        XL.Cells.Range("B7").ColumnWidth = 30


        ' Column letters come from Chr(c), with 65 as "A". Grid column 5 maps to "C" and each
        ' later grid column to the next letter. On even grid columns the previous and current
        ' letters are merged on row 7, so each exam name spans its Max and Obt columns. Example:
        ' grid columns 5 and 6 give C7:D7.
        c = 67
        For r = 5 To Grid.Cols - 1
            XL.Cells.Range(Trim(Chr(c)) & "7").ColumnWidth = 16
            If (r Mod 2 = 0) Then
                XL.Cells.Range(Trim(Chr(c - 1)) & "7" & ":" & Trim(Chr(c)) & "7").Merge()
            End If
            c = c + 1
        Next r

        ' c has run one past the last grid column, so stepping back gives the last used letter for
        ' the title merges below.
        c = c - 1
        XL.Cells.Range("A1" & ":" & Trim(Chr(c)) & "1").Merge()
        ' Rows 1–6 are title lines merged across all used columns and share the same font and
        ' alignment formatting.
        XL.Cells.Range("A1").Value = G__COMPANYNAME

        XL.Cells.Range("A1" & ":" & Trim(Chr(c)) & "1").Font.Size = 14
        XL.Cells.Range("A1" & ":" & Trim(Chr(c)) & "1").Font.Bold = True
        XL.Cells.Range("A1" & ":" & Trim(Chr(c)) & "1").HorizontalAlignment = 3


        XL.Cells.Range("A2" & ":" & Trim(Chr(c)) & "2").Merge()
        XL.Cells.Range("A2").Value = "MARKS SHEET"
        XL.Cells.Range("A2" & ":" & Trim(Chr(c)) & "2").Font.Size = 14
        XL.Cells.Range("A2" & ":" & Trim(Chr(c)) & "2").Font.Bold = True
        XL.Cells.Range("A2" & ":" & Trim(Chr(c)) & "2").HorizontalAlignment = 3

        XL.Cells.Range("A3" & ":" & Trim(Chr(c)) & "3").Merge()
        XL.Cells.Range("A3").Value = "Session " & Trim(Me.txtSessionDescription.Text)
        XL.Cells.Range("A3" & ":" & Trim(Chr(c)) & "3").Font.Size = 14
        XL.Cells.Range("A3" & ":" & Trim(Chr(c)) & "3").Font.Bold = True
        XL.Cells.Range("A3" & ":" & Trim(Chr(c)) & "3").HorizontalAlignment = 3


        XL.Cells.Range("A4" & ":" & Trim(Chr(c)) & "4").Merge()
        XL.Cells.Range("A4").Value = "" & Trim(Me.txtCourse.Text)
        XL.Cells.Range("A4" & ":" & Trim(Chr(c)) & "4").Font.Size = 12
        XL.Cells.Range("A4" & ":" & Trim(Chr(c)) & "4").Font.Bold = True
        XL.Cells.Range("A4" & ":" & Trim(Chr(c)) & "4").HorizontalAlignment = 3

        XL.Cells.Range("A5" & ":" & Trim(Chr(c)) & "5").Merge()
        XL.Cells.Range("A5").Value = "Registration Number : " & Trim(Me.txtRegNo.Text) & "" & _
                    "       Enrollment Number : " & Trim(Me.txtEnrollmentNo.Text)
        XL.Cells.Range("A5" & ":" & Trim(Chr(c)) & "5").Font.Size = 12
        XL.Cells.Range("A5" & ":" & Trim(Chr(c)) & "5").Font.Bold = True
        XL.Cells.Range("A5" & ":" & Trim(Chr(c)) & "5").HorizontalAlignment = 3

        XL.Cells.Range("A6" & ":" & Trim(Chr(c)) & "6").Merge()
        XL.Cells.Range("A6").Value = "Student's Name : " & Trim(Me.txtStudentName.Text)
        XL.Cells.Range("A6" & ":" & Trim(Chr(c)) & "6").Font.Size = 12
        XL.Cells.Range("A6" & ":" & Trim(Chr(c)) & "6").Font.Bold = True
        XL.Cells.Range("A6" & ":" & Trim(Chr(c)) & "6").HorizontalAlignment = 3

        XL.Cells.Range("A7" & ":" & Trim(Chr(c)) & "8").Font.Size = 10
        XL.Cells.Range("A7" & ":" & Trim(Chr(c)) & "8").Font.Bold = True
        XL.Cells.Range("A7" & ":" & Trim(Chr(c)) & "8").HorizontalAlignment = 3


        Dim r1 As Long, c1 As Long
        ' Grid rows from 3 onward are copied starting at sheet row 7, and grid columns from 3
        ' onward start at letter "A". So ExamName goes to row 7, Max/Obt captions to row 8,
        ' subjects from row 9 and TOTAL last. Grid rows 1 and 2 are not exported.
        r1 = 7
        For r = 3 To Grid.Rows - 1
            c = 65

            For c1 = 3 To Grid.Cols - 1

                XL.Cells.Range(Trim(Chr(c)) & Trim(r1)).Value = Trim(Grid.TextMatrix(CInt(r), c1))
                c = c + 1
            Next c1
            r1 = r1 + 1
        Next r
        ' Both counters have run one past the last written cell; stepping back gives the
        ' bottom-right corner for the borders.
        r1 = r1 - 1
        c = c - 1

        XL.Cells.Range("A7" & ":" & Trim(Chr(c)) & Trim(r1)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous


        XL.Cells.Range("A7" & ":" & Trim(Chr(c)) & Trim(r1)).Font.Size = 10

        ' C9 onward holds the mark cells, below the two header rows and right of the subject code
        ' and name.
        XL.Cells.Range("C9" & ":" & Trim(Chr(c)) & Trim(r1)).HorizontalAlignment = 3

        XL.Cells.Range("A7" & ":B" & Trim(r1)).Font.Bold = True
        ' r1 is the TOTAL row, the last one copied from the grid.
        XL.Cells.Range("A" & Trim(r1) & ":" & Trim(Chr(c)) & Trim(r1)).Font.Bold = True
        Conn.Close()
        ' Excel is shown, not saved, so the user saves or discards the sheet.
        XL.Visible = True
    End Sub

    Private Sub rdbRegNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbRegNo.CheckedChanged
        ' Only one number box is editable at a time, and PrintData picks its query from this same
        ' radio button.
        If rdbRegNo.Checked = True Then
            Me.txtRegNo.Enabled = True
            Me.txtEnrollmentNo.Enabled = False

        Else
            Me.txtRegNo.Enabled = False
            Me.txtEnrollmentNo.Enabled = True

        End If
    End Sub

    Private Sub cmbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExit.Click
        Me.ExitPoint()
    End Sub

    Private Sub txtRegNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegNo.KeyPress
        Dim KPA As Short
        KPA = CShort(Asc(e.KeyChar))
        GetDigit(Me.txtRegNo.Text, KPA, Mode.Unsignedint)
        e.KeyChar = Chr(KPA)
        ' If KPA is 0 after GetDigit, the key is marked handled and never reaches the textbox.
        If KPA = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtRegNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRegNo.LostFocus
        ' A blank number clears the student fields but leaves the grid as it was.
        If (Trim(Me.txtRegNo.Text) <> "") Then
            PrintData()
        Else

            Me.txtStudentName.Text = ""
            Me.txtFatherName.text = ""
            Me.txtCourse.text = ""
        End If
    End Sub

    Private Sub txtEnrollmentNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEnrollmentNo.LostFocus
        If (Trim(Me.txtEnrollmentNo.Text) <> "") Then
            PrintData()
        Else

            Me.txtStudentName.Text = ""
            Me.txtFatherName.text = ""
            Me.txtCourse.text = ""
        End If
    End Sub

    Private Sub PrintData()
        Dim conn As Object = New OleDb.OleDbConnection
        conn.ConnectionString = ConString
        conn.Open()

        ' Code for Registration No.
        Dim comm As OleDb.OleDbCommand
        ' The radio button decides which column is searched. A match then refills both number
        ' boxes from the record, so they stay consistent.
        If (rdbRegNo.Checked = True) Then
            comm = New OleDb.OleDbCommand("Select Registration_No,StudentName,FatherName,CourseCode,Enrollment_No From P_Student Where Registration_No=?", conn)
            comm.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", Trim(txtRegNo.Text)))
        Else
            comm = New OleDb.OleDbCommand("Select Registration_No,StudentName,FatherName,CourseCode,Enrollment_No From P_Student Where Enrollment_No=?", conn)
            comm.Parameters.Add(New OleDb.OleDbParameter("@Enrollment_No", Trim(txtEnrollmentNo.Text)))
        End If
        Dim rdr As OleDb.OleDbDataReader

        rdr = comm.ExecuteReader
        If (rdr.Read() = True) Then
            txtRegNo.Text = CStr(rdr.GetInt64(0))
            txtEnrollmentNo.Text = rdr.GetString(4)
            txtStudentName.Text = Trim(rdr.GetString(1))
            txtFatherName.Text = Trim(rdr.GetString(2))
            txtCourse.Text = Trim(GetCourseDescToCourseCode(rdr.GetString(3)))
            strCourseCode = rdr.GetString(3)

            ' CByte fails on session text that is not a number from 0 to 255. The connection is
            ' closed before the error is rethrown to the caller.
            Try
                BytePartSeqNo = GetPartSeqNoOfStudent(CLng(txtRegNo.Text), CByte(cmbSessionCode.Text))
            Catch
                conn.Close()
                Throw
            End Try
            ' A part sequence of 0 means the student has no part in this session. The fields are
            ' cleared and the method exits before SetGrid runs.
            If BytePartSeqNo = 0 Then
                MsgBox("Student Number Does Not Exists In The Selected Session.", MsgBoxStyle.Critical)
                Grid.Clear()
                txtStudentName.Text = ""
                txtFatherName.Text = ""
                txtCourse.Text = ""
                conn.Close()
                Exit Sub
            Else
                ' The part name is appended in parentheses, for example "Course Name   (Part
                ' Name)".
                txtCourse.Text = Trim(txtCourse.Text) & "   (" & Trim(GetPart(rdr.GetString(3), BytePartSeqNo)) & ")"
            End If
            comm = Nothing
            rdr = Nothing

        Else
            MsgBox("Wrong Registration/Enrollment Number.", MsgBoxStyle.Critical)
            Grid.Clear()
            txtStudentName.Text = ""
            txtFatherName.Text = ""
            txtCourse.Text = ""
            conn.Close()
            Exit Sub
        End If

        ' The connection is closed before SetGrid, which opens its own.
        conn.Close()
        SetGrid()

    End Sub
End Class
