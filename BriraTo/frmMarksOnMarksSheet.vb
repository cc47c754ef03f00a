''' <summary>
''' Records each student's obtained external and internal marks for one paper of a course in the
''' current session. Picking a course, part, semester, subject and paper in turn refills the next
''' list, and each of these changes calls SetGrid, which clears the grid. Show builds the student
''' list from two nominal-roll sources into a sorted list and then loads any saved marks. A floating
''' text box over the current grid cell is where marks are typed, and every keystroke is copied into
''' that cell. Saving runs in one transaction, driven by ByteOperation and gated by Perm.
''' SessionCode and PartSeqNo are shared by every query.
''' </summary>
Public Class frmMarksOnMarksSheet
    ''' <summary>
    ''' Selects what SaveData does: GC__ADDNEW and GC__MODIFY both rewrite each grid row, and
    ''' GC__DELETE removes all marks for the selected paper. Ctrl+D sets it to GC__DELETE, and
    ''' SaveData sets it back to GC__MODIFY.
    ''' </summary>
    Public ByteOperation As Byte
    ''' <summary>
    ''' Its AddNew, Modify, Delete and Display flags are compared with "Y" before Show and before
    ''' each kind of save.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(921)
    ''' <summary>
    ''' Copied from the current global session at load, so every read and write on this form uses
    ''' that one session.
    ''' </summary>
    Dim SessionCode As Byte
    ''' <summary>
    ''' Stays 0 until a part is chosen and goes back to 0 on each course change. It filters
    ''' subjects, papers, students and marks, and it sets the semester numbers.
    ''' </summary>
    Dim PartSeqNo As Byte

    ''' <summary>
    ''' Opens its own connection, fills the course list and draws an empty grid, so nothing is shown
    ''' until a course, part, semester, subject and paper are chosen and Show is clicked.
    ''' </summary>
    Private Sub frmMarksOnMarksSheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cn As Object = New OleDb.OleDbConnection
        Dim CMD As OleDb.OleDbCommand
        Dim DR As OleDb.OleDbDataReader

        cn.ConnectionString = ConString
        cn.Open()

        MdiParent = MDIParent1

        SessionCode = G__CUR_SESSIONCODE
        lblSession.Text = "Session : " & Trim(G__CUR_SESSIONDESC)
        PartSeqNo = 0

        ' Only courses marked Active='Y' are offered.
        CMD = New OleDb.OleDbCommand("Select CourseCode From P_Course Where Active='Y'", cn)
        DR = CMD.ExecuteReader
        Do While DR.Read
            cmbCourseCode.Items.Add(DR.GetString(0))
        Loop
        cn.Close()
        SetGrid()
    End Sub

    ''' <summary>
    ''' Escape closes the form, and Enter acts as Tab. The exception is the overlay text box, where
    ''' TxtTemp_KeyDown uses Enter to move down a row.
    ''' </summary>
    Private Sub frmMarksOnMarksSheet_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = Keys.Escape Then
            ExitPoint()
        ElseIf KeyAscii = Keys.Enter And _
        Me.ActiveControl.Name <> TxtTemp.Name Then
            SendKeys.Send("{TAB}")
        End If

        ' KeyAscii is not changed in this handler, so the key is swallowed only when the typed
        ' character is itself code 0.
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmMarksOnMarksSheet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = e.KeyCode
        ' Integer-dividing KeyData by &H10000 leaves just the modifier bits: Control (&H20000)
        ' gives 2, Shift gives 1 and Alt gives 4. Ctrl+S is &H20000 + &H53, which gives 2, so the
        ' test below means Control with no other modifier.
        Dim Shift As Short = e.KeyData \ &H10000

        ' Ctrl+S saves using whatever ByteOperation currently holds.
        If KeyCode = Keys.S And Shift = 2 Then
            SaveData()
        ElseIf KeyCode = Keys.D And Shift = 2 Then
            ' SaveData puts this back to 2 after the delete, done or not confirmed, so a later Ctrl+S
            ' is not taken as a delete.
            ByteOperation = GC__DELETE
            SaveData()
        End If
    End Sub

    Private Sub ExitPoint()
        MyBase.Close()
    End Sub

    ''' <summary>
    ''' A new course reloads its description and part list and resets PartSeqNo. For a semester
    ''' course, the semester list is left empty until a part is chosen; otherwise it is fixed at
    ''' "0".
    ''' </summary>
    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim cn As Object = New OleDb.OleDbConnection
        Dim CMD As OleDb.OleDbCommand
        Dim DR As OleDb.OleDbDataReader
        cn.ConnectionString = ConString
        cn.open()

        ' OleDb parameters are matched by position to the ? marks. The names given here are only
        ' labels, so the order in which parameters are added must follow the SQL.
        CMD = New OleDb.OleDbCommand("Select Course_Desc From P_Course Where CourseCode=?", cn)
        CMD.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        txtCourseDescription.Text = Trim(CMD.ExecuteScalar)
        CMD = Nothing

        CMD = New OleDb.OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", cn)
        CMD.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        DR = CMD.ExecuteReader
        cmbPart.Items.Clear()
        PartSeqNo = 0
        Do While DR.Read
            cmbPart.Items.Add(Trim(DR.GetString(0)))
        Loop
        CMD = Nothing
        DR = Nothing
        cn.Close()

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

        SetGrid()
    End Sub

    ''' <summary>
    ''' Semesters are derived from the part's sequence number: part N offers semesters 2N-1 and 2N.
    ''' For example, part 2 gives semesters 3 and 4 and starts on 3. A course without semesters uses
    ''' semester "0".
    ''' </summary>
    Private Sub cmbPart_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPart.SelectedValueChanged

        PartSeqNo = GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text)

        If Trim(IsSemesterSystem(cmbCourseCode.Text)) = "Y" Then
            lblSemester.Enabled = True
            cmbSemester.Enabled = True
            cmbSemester.Items.Clear()
            cmbSemester.Items.Add(PartSeqNo * 2 - 1)
            cmbSemester.Items.Add(PartSeqNo * 2)
            cmbSemester.Text = PartSeqNo * 2 - 1
        Else
            lblSemester.Enabled = False
            cmbSemester.Enabled = False
            cmbSemester.Items.Clear()
            cmbSemester.Items.Add("0")
            cmbSemester.Text = "0"
        End If
        ' Subjects are loaded only after the semester text is set, because FillSubjects filters on
        ' it.
        FillSubjects()
        SetGrid()
    End Sub

    Private Sub cmbSemester_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSemester.SelectedValueChanged
        FillSubjects()
        SetGrid()
    End Sub

    ''' <summary>
    ''' Lists the subject codes for the chosen course, part sequence number and semester text. A
    ''' course without semesters matches on "0".
    ''' </summary>
    Private Sub FillSubjects()
        Dim cn As Object = New OleDb.OleDbConnection
        Dim CMD As OleDb.OleDbCommand
        Dim DR As OleDb.OleDbDataReader
        cn.ConnectionString = ConString
        cn.open()

        CMD = New OleDb.OleDbCommand("Select SubjectCode From P_Course_Subject Where CourseCode=? And Part_Seq_No=? And SemesterNo=?", cn)
        CMD.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        CMD.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
        CMD.Parameters.Add(New OleDb.OleDbParameter("@SemesterNo", Trim(cmbSemester.Text)))
        DR = CMD.ExecuteReader
        cmbSubjectCode.Items.Clear()
        Do While DR.Read
            cmbSubjectCode.Items.Add(DR.GetString(0))
        Loop

        CMD = Nothing
        DR = Nothing
        cn.Close()

    End Sub

    ''' <summary>
    ''' A new subject brings in its name and the paper numbers for it, which are read as bytes.
    ''' </summary>
    Private Sub cmbSubjectCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSubjectCode.SelectedValueChanged
        Dim cn As Object = New OleDb.OleDbConnection
        Dim CMD As OleDb.OleDbCommand
        Dim DR As OleDb.OleDbDataReader
        cn.ConnectionString = ConString
        cn.open()

        CMD = New OleDb.OleDbCommand("Select SubjectName From P_Course_Subject Where CourseCode=? And Part_Seq_No=? And SemesterNo=? And SubjectCode=?", cn)
        CMD.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        CMD.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
        CMD.Parameters.Add(New OleDb.OleDbParameter("@SemesterNo", Trim(cmbSemester.Text)))
        CMD.Parameters.Add(New OleDb.OleDbParameter("@SubjectCode", Trim(cmbSubjectCode.Text)))
        txtSubjectName.Text = Trim(CMD.ExecuteScalar)
        CMD = Nothing

        ' Paper numbers are filtered on the same course, part, semester and subject as the name
        ' lookup above.
        CMD = New OleDb.OleDbCommand("Select PaperNo From P_Papers_Subject Where CourseCode=? And Part_Seq_No=? And SemesterNo=? And SubjectCode=?", cn)
        CMD.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        CMD.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
        CMD.Parameters.Add(New OleDb.OleDbParameter("@SemesterNo", Trim(cmbSemester.Text)))
        CMD.Parameters.Add(New OleDb.OleDbParameter("@SubjectCode", Trim(cmbSubjectCode.Text)))
        DR = CMD.ExecuteReader
        cmbPaperNo.Items.Clear()
        Do While DR.Read
            cmbPaperNo.Items.Add(DR.GetByte(0))
        Loop
        cn.Close()
        SetGrid()
    End Sub

    ''' <summary>
    ''' Nothing is read when the paper text is blank. If no row matches, the paper name and the max
    ''' and pass fields keep their old values, and FillGrid later checks the max marks.
    ''' </summary>
    Private Sub cmbPaperNo_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPaperNo.SelectedValueChanged
        Dim cn As Object = New OleDb.OleDbConnection
        Dim CMD As OleDb.OleDbCommand
        Dim DR As OleDb.OleDbDataReader
        cn.ConnectionString = ConString
        cn.open()
        If Trim(cmbPaperNo.Text) <> "" Then

            CMD = New OleDb.OleDbCommand("Select PaperName,Max_Marks_Ext,Max_Marks_Int,Pass_Marks_Ext,Pass_Marks_Int From P_Papers_Subject Where CourseCode=? And Part_Seq_No=? And SemesterNo=? And SubjectCode=? And PaperNo=?", cn)
            CMD.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            CMD.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
            CMD.Parameters.Add(New OleDb.OleDbParameter("@SemesterNo", Trim(cmbSemester.Text)))
            CMD.Parameters.Add(New OleDb.OleDbParameter("@SubjectCode", Trim(cmbSubjectCode.Text)))
            CMD.Parameters.Add(New OleDb.OleDbParameter("@PaperNo", Trim(cmbPaperNo.Text)))
            DR = CMD.ExecuteReader
            If DR.Read Then
                txtPaperName.Text = DR.GetString(0)
                ' The four marks columns are read as 16-bit integers and shown as text. FillGrid
                ' only checks whether the max marks are blank or "0".
                txtMaxMarksExt.Text = DR.GetInt16(1)
                txtMaxMarksInt.Text = DR.GetInt16(2)
                txtPassMarksExt.Text = DR.GetInt16(3)
                txtPassMarksInt.Text = DR.GetInt16(4)
            End If
        End If
        CMD = Nothing
        DR = Nothing
        cn.Close()
        SetGrid()
    End Sub

    ''' <summary>
    ''' Rebuilds the empty layout. Rows 0-3 and columns 0-3 are sized to zero so they are hidden,
    ''' row 4 holds the headings, and student rows start at row 5. Because every selection change
    ''' calls this, any marks typed but not saved are thrown away.
    ''' </summary>
    Private Sub SetGrid()
        Grid.Clear()
        Grid.Rows = 6
        Grid.Cols = 10
        Grid.RowHeight(0) = 0
        Grid.RowHeight(1) = 0
        Grid.RowHeight(2) = 0
        Grid.RowHeight(3) = 0
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 1500
        Grid.ColWidth(5) = 2500
        Grid.ColWidth(6) = 1800
        Grid.ColWidth(7) = 2500
        Grid.ColWidth(8) = 2500
        Grid.RowHeight(4) = 500
        Grid.TextMatrix(4, 4) = "Reg. Number"
        Grid.TextMatrix(4, 5) = "Enrollment Number"
        Grid.TextMatrix(4, 6) = "Roll Number"
        Grid.TextMatrix(4, 7) = "Student's Name"
        Grid.TextMatrix(4, 8) = "Father's Name"
        Grid.TextMatrix(4, 9) = "Obt. Marks"
        ' Column 9 is the only marks column here; FillGrid renames it to external marks and adds
        ' column 10 for internal marks.
        Grid.ColAlignment(9) = MSFlexGridLib.AlignmentSettings.flexAlignCenterTop
    End Sub

    ''' <summary>
    ''' Collects the matching students from two sources into a SortedList, writes one grid row per
    ''' student in key order, then fills in saved marks through filDataInGrid.
    ''' </summary>
    Private Sub FillGrid()
        Dim cn As Object = New OleDb.OleDbConnection
        Dim CMD1, CMD2 As OleDb.OleDbCommand
        Dim DR1, DR2 As OleDb.OleDbDataReader
        Dim I As Integer
        Dim RegNo As Long
        Dim RegNoArray As New SortedList
        Dim CheckSortKey, SortKey As String

        SetGrid()
        ' Stops only when both max marks are blank or "0". For example, external "100" with
        ' internal "0" still goes on.
        If (Trim(txtMaxMarksExt.Text) = "" Or Trim(txtMaxMarksExt.Text) = "0") And (Trim(txtMaxMarksInt.Text) = "" Or Trim(txtMaxMarksInt.Text) = "0") Then
            MsgBox("Max. Marks For The Subject Is Not Set. First Set It System Setting->Papers In Subject Menu.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Grid.TextMatrix(4, 9) = "Obt. Marks (External)"
        ' Cols rises from 10 to 11, so column 10 exists for internal marks.
        Grid.Cols += 1
        Grid.TextMatrix(4, 10) = "Obt. Marks (Internal)"

        cn.ConnectionString = ConString
        cn.open()

        'first fill all those students which of the selected subject is compulsory.
        TxtTemp.Text = ""
        ' SessionCode is a byte placed straight into the SQL text. The other filters are
        ' positional parameters, added below in the order CourseCode, Part_Seq_No, SemesterNo.
        CMD1 = New OleDb.OleDbCommand("Select RegNo From P_NominalRollDetails Where RefNo In(Select RefNo From P_NominalRollTitle Where " & _
"SessionCode=" & SessionCode & " And CourseCode=? And Part_Seq_No=? And SemesterNo=?)", cn)

        CMD1.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        CMD1.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
        CMD1.Parameters.Add(New OleDb.OleDbParameter("@SemesterNo", Trim(cmbSemester.Text)))
        DR1 = CMD1.ExecuteReader()

        Do While DR1.Read
            ' This list is not filtered by subject, so each registration number is checked against
            ' the selected subject before it is used.
            If IsSubjectChoosen(DR1.GetInt64(0), PartSeqNo, cmbSemester.Text, cmbSubjectCode.Text) = True Then
                CMD2 = New OleDb.OleDbCommand("Select StudentName,Gender,Enrollment_No From P_Student Where Registration_No=?", cn)
                CMD2.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", DR1.GetInt64(0)))
                DR2 = CMD2.ExecuteReader
                If DR2.Read = True Then
                    ' The sort key is an optional gender prefix (when "female first" is ticked),
                    ' then the chosen field (registration, enrollment, roll or, by default, name),
                    ' then a space and the registration number. For example, gender "F", name
                    ' "ASHA" and registration 1023 give "FASHA 1023". Gender therefore groups the
                    ' students first, and the registration number keeps keys distinct.
                    If chkFemaleFirst.Checked = True Then
                        CheckSortKey = Trim(DR2.GetString(1))
                    Else
                        CheckSortKey = ""
                    End If
                    If rdbReg.Checked = True Then
                        SortKey = Trim(DR1.GetInt64(0))
                    ElseIf rdbEnrollment.Checked = True Then
                        SortKey = Trim(DR2.GetString(2))
                    ElseIf rdbRoll.Checked = True Then
                        SortKey = Trim(getRollNoOfStudent(DR1.GetInt64(0), PartSeqNo, cmbSemester.Text))
                    Else
                        SortKey = Trim(DR2.GetString(0))
                    End If
                    ' The key always ends with the registration number, so a student met twice,
                    ' including one found by both queries, is added only once.
                    If Not RegNoArray.ContainsKey(Trim(CheckSortKey) & Trim(SortKey) & " " & DR1.GetInt64(0)) Then
                        RegNoArray.Add(Trim(CheckSortKey) & Trim(SortKey) & " " & DR1.GetInt64(0), DR1.GetInt64(0))
                    End If
                End If
                CMD2 = Nothing
                DR2 = Nothing
            End If
        Loop
        CMD1 = Nothing
        DR1 = Nothing

        'now add those students which choose the selected subject as their optional subject.
        CMD1 = New OleDb.OleDbCommand("Select P_NominalRollEmprovDetails.RegNo From P_NominalRollEmprovDetails Where " & _
        "P_NominalRollEmprovDetails.RefNo In(Select P_NominalRollEmprovTitle.RefNo From P_NominalRollEmprovTitle,P_NominalRollEmprovPapers " & _
        "Where P_NominalRollEmprovPapers.RefNo=P_NominalRollEmprovTitle.RefNo And PaperNo=? And SessionCode=" & SessionCode & " And CourseCode=? And Part_Seq_No=? And SemesterNo=?) And SubjectCode=?", cn)
        ' These parameters must follow the ? order in the SQL above: PaperNo, CourseCode,
        ' Part_Seq_No, SemesterNo, then SubjectCode.
        CMD1.Parameters.Add(New OleDb.OleDbParameter("@PaperNo", Trim(cmbPaperNo.Text)))
        CMD1.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        CMD1.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
        CMD1.Parameters.Add(New OleDb.OleDbParameter("@SemesterNo", Trim(cmbSemester.Text)))
        CMD1.Parameters.Add(New OleDb.OleDbParameter("@SubjectCode", Trim(cmbSubjectCode.Text)))
        DR1 = CMD1.ExecuteReader()

        ' No IsSubjectChoosen check is needed here, because the query already filters by subject
        ' and paper.
        Do While DR1.Read
            CMD2 = New OleDb.OleDbCommand("Select StudentName,Gender,Enrollment_No From P_Student Where Registration_No=?", cn)
            CMD2.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", DR1.GetInt64(0)))
            DR2 = CMD2.ExecuteReader
            If DR2.Read = True Then
                If chkFemaleFirst.Checked = True Then
                    CheckSortKey = Trim(DR2.GetString(1))
                Else
                    CheckSortKey = ""
                End If
                If rdbReg.Checked = True Then
                    SortKey = Trim(DR1.GetInt64(0))
                ElseIf rdbEnrollment.Checked = True Then
                    SortKey = Trim(DR2.GetString(2))
                ElseIf rdbRoll.Checked = True Then
                    SortKey = Trim(getRollNoOfStudent(DR1.GetInt64(0), PartSeqNo, cmbSemester.Text))
                Else
                    SortKey = Trim(DR2.GetString(0))
                End If
                If Not RegNoArray.ContainsKey(Trim(CheckSortKey) & Trim(SortKey) & " " & DR1.GetInt64(0)) Then
                    RegNoArray.Add(Trim(CheckSortKey) & Trim(SortKey) & " " & DR1.GetInt64(0), DR1.GetInt64(0))
                End If
            End If
            CMD2 = Nothing
            DR2 = Nothing
        Loop
        CMD1 = Nothing
        DR1 = Nothing

        ' Row 5 is the first row under the heading row. Each student written adds one row, so the
        ' grid always ends with a spare empty row.
        I = 5
        ' A SortedList yields its values in key order, which is what puts the rows in the chosen
        ' sort order.
        For Each RegNo In RegNoArray.Values
            CMD1 = New OleDb.OleDbCommand("Select Enrollment_No,StudentName,FatherName From P_Student Where Registration_No=?", cn)
            CMD1.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", RegNo))
            DR1 = CMD1.ExecuteReader
            Do While DR1.Read
                Grid.TextMatrix(I, 4) = RegNo
                Grid.TextMatrix(I, 5) = DR1.GetString(0)
                Grid.TextMatrix(I, 6) = Trim(getRollNoOfStudent(RegNo, PartSeqNo, cmbSemester.Text))
                Grid.TextMatrix(I, 7) = DR1.GetString(1)
                Grid.TextMatrix(I, 8) = DR1.GetString(2)
                Grid.Rows += 1
                I += 1
            Loop
            CMD1 = Nothing
            DR1 = Nothing
        Next

        ' Drops the spare trailing row. With no students, the single blank data row stays, and
        ' filDataInGrid and SaveData detect it by its empty enrollment cell.
        If Grid.Rows > Grid.FixedRows + 1 Then
            Grid.Rows -= 1
        End If
        filDataInGrid()
        ' Moving the current cell into the hidden area and back makes the grid enter the first
        ' editable cell again, so Grid_EnterCell places and loads the overlay text box there.
        Grid.Row = Grid.FixedRows - 2
        Grid.Col = Grid.FixedCols - 2
        Grid.Row = Grid.FixedRows
        Grid.Col = Grid.FixedCols
        cn.Close()
    End Sub

    ''' <summary>
    ''' Shows each row's saved external and internal marks. The G__MARKS_NUL sentinel is shown as
    ''' blank and G__MARKS_ABS as "A", the reverse of what SaveData stores. When the grid has no
    ''' students it returns early with the overlay still hidden.
    ''' </summary>
    Private Sub filDataInGrid()
        Dim I As Integer
        Dim IntObt, ExtObt As Short
        TxtTemp.Visible = False
        If Trim(Grid.TextMatrix(Grid.FixedRows, 5)) = "" Then
            Exit Sub
        End If
        For I = Grid.FixedRows To Grid.Rows - 1
            ' The lookup uses the same session, part, semester, subject and paper that SaveData
            ' writes under, with the registration number taken from column 4.
            ExtObt = getMarksExtOfStudent(SessionCode, Grid.TextMatrix(I, 4), PartSeqNo, cmbSemester.Text, cmbSubjectCode.Text, cmbPaperNo.Text)
            If ExtObt = G__MARKS_NUL Then
                Grid.TextMatrix(I, 9) = ""
            ElseIf ExtObt = G__MARKS_ABS Then
                Grid.TextMatrix(I, 9) = "A"
            Else
                Grid.TextMatrix(I, 9) = ExtObt
            End If
            IntObt = getMarksIntOfStudent(SessionCode, Grid.TextMatrix(I, 4), PartSeqNo, cmbSemester.Text, cmbSubjectCode.Text, cmbPaperNo.Text)
            If IntObt = G__MARKS_NUL Then
                Grid.TextMatrix(I, 10) = ""
            ElseIf IntObt = G__MARKS_ABS Then
                Grid.TextMatrix(I, 10) = "A"
            Else
                Grid.TextMatrix(I, 10) = IntObt
            End If
        Next
        TxtTemp.Visible = True
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub

    ''' <summary>
    ''' Checks permission for the current operation, refuses an empty grid, asks for confirmation
    ''' through ShowQuit, then makes every change inside one transaction.
    ''' </summary>
    Private Sub SaveData()
        Dim cn As Object = New OleDb.OleDbConnection
        Dim CMD As OleDb.OleDbCommand
        Dim Counter As Integer
        Dim MyTrans As OleDb.OleDbTransaction
        Dim Ex As Exception

        If Perm.AddNew <> "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new marks.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Modify <> "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify marks.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Delete <> "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete marks.", MsgBoxStyle.Information)
            Exit Sub
        End If
        cn.ConnectionString = ConString
        cn.Open()
        ' A grid with at most one data row whose enrollment cell is blank means FillGrid found no
        ' students.
        If (Grid.Rows <= Grid.FixedRows + 1 And Trim(Grid.TextMatrix(Grid.FixedRows, 5)) = "") Then
            MsgBox("There are no any students in selected course.", MsgBoxStyle.Critical)
            cn.Close()
            Exit Sub
        End If

        ' The user's answer is not returned by this call; it is read from MYQUIT just below.
        ShowQuit(ByteOperation)

        ' Only MYQUIT = YES after ShowQuit goes on to write anything.
        If MYQUIT = YES Then
            MyTrans = cn.BeginTransaction
            Try
                ' Adding and modifying are the same here: each row's old record is deleted and a
                ' new one is inserted. Saving twice gives the same result, and clearing both marks
                ' cells removes that student's record.
                If ByteOperation = GC__ADDNEW Or ByteOperation = GC__MODIFY Then
                    For Counter = Grid.FixedRows To Grid.Rows - 1
                        CMD = New OleDb.OleDbCommand("Delete From P_MarksOnMarksSheet Where SessionCode=? And RegNo=? And PartSeqNo=? And SemesterNo=? And SubjectCode=? And PaperNo=?", cn)
                        CMD.Parameters.Add(New OleDb.OleDbParameter("@SessionCode", SessionCode))
                        CMD.Parameters.Add(New OleDb.OleDbParameter("@RegNo", Grid.TextMatrix(Counter, 4)))
                        CMD.Parameters.Add(New OleDb.OleDbParameter("@PartSeqNo", PartSeqNo))
                        CMD.Parameters.Add(New OleDb.OleDbParameter("@SemesterNo", cmbSemester.Text))
                        CMD.Parameters.Add(New OleDb.OleDbParameter("@SubjectCode", Trim(cmbSubjectCode.Text)))
                        CMD.Parameters.Add(New OleDb.OleDbParameter("@PaperNo", cmbPaperNo.Text))
                        CMD.Transaction = MyTrans
                        CMD.ExecuteNonQuery()

                        If Trim(Grid.TextMatrix(Counter, 9)) <> "" Or Trim(Grid.TextMatrix(Counter, 10)) <> "" Then
                            CMD = New OleDb.OleDbCommand("Insert Into P_MarksOnMarksSheet (SessionCode,RegNo,PartSeqNo,SemesterNo,SubjectCode,PaperNo,ExtObtMarks,IntObtMarks) Values(?,?,?,?,?,?,?,?)", cn)
                            CMD.Parameters.Add(New OleDb.OleDbParameter("@SessionCode", SessionCode))
                            CMD.Parameters.Add(New OleDb.OleDbParameter("@RegNo", Grid.TextMatrix(Counter, 4)))
                            CMD.Parameters.Add(New OleDb.OleDbParameter("@PartSeqNo", PartSeqNo))
                            CMD.Parameters.Add(New OleDb.OleDbParameter("@SemesterNo", cmbSemester.Text))
                            CMD.Parameters.Add(New OleDb.OleDbParameter("@SubjectCode", Trim(cmbSubjectCode.Text)))
                            CMD.Parameters.Add(New OleDb.OleDbParameter("@PaperNo", cmbPaperNo.Text))

                            ' Blank is stored as G__MARKS_NUL, "A" or "a" as G__MARKS_ABS, and any
                            ' other text is passed as typed. For example, external "45" with
                            ' internal blank stores 45 and G__MARKS_NUL, and reloads as 45 and
                            ' blank.
                            If Trim(Grid.TextMatrix(Counter, 9)) = "" Then
                                CMD.Parameters.Add(New OleDb.OleDbParameter("@ExtObtMarks", G__MARKS_NUL))
                            ElseIf UCase(Trim(Grid.TextMatrix(Counter, 9))) = "A" Then
                                CMD.Parameters.Add(New OleDb.OleDbParameter("@ExtObtMarks", G__MARKS_ABS))
                            Else
                                CMD.Parameters.Add(New OleDb.OleDbParameter("@ExtObtMarks", Grid.TextMatrix(Counter, 9)))
                            End If

                            If Trim(Grid.TextMatrix(Counter, 10)) = "" Then
                                CMD.Parameters.Add(New OleDb.OleDbParameter("@IntObtMarks", G__MARKS_NUL))
                            ElseIf UCase(Trim(Grid.TextMatrix(Counter, 10))) = "A" Then
                                CMD.Parameters.Add(New OleDb.OleDbParameter("@IntObtMarks", G__MARKS_ABS))
                            Else
                                CMD.Parameters.Add(New OleDb.OleDbParameter("@IntObtMarks", Grid.TextMatrix(Counter, 10)))
                            End If
                            CMD.Transaction = MyTrans
                            CMD.ExecuteNonQuery()
                        End If

                    Next
                ElseIf ByteOperation = GC__DELETE Then
                    ' Deletes the marks of every student for this session, part, semester, subject
                    ' and paper in one statement, not only the students shown in the grid.
                    CMD = New OleDb.OleDbCommand("Delete From P_MarksOnMarksSheet Where SessionCode=? And PartSeqNo=? And SemesterNo=? And SubjectCode=? And PaperNo=?", cn)
                    CMD.Parameters.Add(New OleDb.OleDbParameter("@SessionCode", SessionCode))
                    CMD.Parameters.Add(New OleDb.OleDbParameter("@PartSeqNo", PartSeqNo))
                    CMD.Parameters.Add(New OleDb.OleDbParameter("@SemesterNo", cmbSemester.Text))
                    CMD.Parameters.Add(New OleDb.OleDbParameter("@SubjectCode", Trim(cmbSubjectCode.Text)))
                    CMD.Parameters.Add(New OleDb.OleDbParameter("@PaperNo", cmbPaperNo.Text))
                    CMD.Transaction = MyTrans
                    CMD.ExecuteNonQuery()
                End If
                ' Commits only after every row's statements succeed; the connection is closed on
                ' both outcomes.
                MyTrans.Commit()
                cn.Close()

            Catch Ex
                MsgBox(Ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                ' Rolling back undoes every row already written in this save, so a failure
                ' part-way through leaves the earlier marks as they were.
                MyTrans.Rollback()
                cn.Close()
            End Try

        ElseIf ByteOperation = GC__DELETE Then
            ByteOperation = GC__MODIFY
        End If
        ' Closing an OleDb connection that is already closed does nothing, so this is harmless
        ' after the earlier Close calls.
        cn.Close()
        ' After a confirmed delete, or a failed one, the grid is reloaded to show the stored
        ' state, and the mode returns to modify.
        If ByteOperation = GC__DELETE Then
            FillGrid()
            ByteOperation = GC__MODIFY
        End If
    End Sub

    ''' <summary>
    ''' The current cell never moves above the first data row; changing Row moves the current cell,
    ''' and Grid_EnterCell follows it.
    ''' </summary>
    Private Sub MoveUp()
        If Grid.Row > Grid.FixedRows Then
            Grid.Row -= 1
        End If
    End Sub

    ''' <summary>
    ''' Stops at the last row, so Enter or Down on the last student stays where it is.
    ''' </summary>
    Private Sub MoveDown()
        If Grid.Row < Grid.Rows - 1 Then
            Grid.Row += 1
        End If
    End Sub

    ''' <summary>
    ''' Stops at the first non-fixed column, so the hidden columns cannot be entered.
    ''' </summary>
    Private Sub MoveLeft()
        If Grid.Col > Grid.FixedCols Then
            Grid.Col -= 1
        End If
    End Sub

    ''' <summary>
    ''' Stops at the last column, which is internal marks after FillGrid.
    ''' </summary>
    Private Sub MoveRight()
        If Grid.Col < Grid.Cols - 1 Then
            Grid.Col += 1
        End If
    End Sub

    ''' <summary>
    ''' The grid reports cell positions in twips, and dividing by 15 turns them into pixels at the
    ''' usual 96 DPI. For example, CellTop 750 becomes 50 pixels below the grid's top edge.
    ''' </summary>
    Private Sub SetText()
        TxtTemp.Top = Grid.Top + (Grid.CellTop / 15)
        TxtTemp.Left = Grid.Left + (Grid.CellLeft / 15)
        TxtTemp.Width = Grid.CellWidth / 15
        TxtTemp.Height = Grid.CellHeight / 15
        TxtTemp.BringToFront()
    End Sub


    ''' <summary>
    ''' Each time the current cell changes, the overlay text box is moved onto it and loaded with
    ''' that cell's text.
    ''' </summary>
    Private Sub Grid_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid.EnterCell
        SetText()
        TxtTemp.TextAlign = HorizontalAlignment.Center
        TxtTemp.Text = Grid.TextMatrix(Grid.Row, Grid.Col)
    End Sub

    ''' <summary>
    ''' Copies every edit straight into the current cell, so the grid always holds what was typed.
    ''' SaveData reads the grid, not the text box.
    ''' </summary>
    Private Sub TxtTemp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTemp.TextChanged
        Grid.TextMatrix(Grid.Row, Grid.Col) = TxtTemp.Text
    End Sub

    ''' <summary>
    ''' Escape is let through here. Other keys are passed to GetDigitForMarks together with the
    ''' current text in signed-float mode, and a key is swallowed only when KeyAscii is 0
    ''' afterwards.
    ''' </summary>
    Private Sub TxtTemp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTemp.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If KeyAscii = Keys.Escape Then
            Exit Sub
        End If

        GetDigitForMarks(TxtTemp.Text, KeyAscii, Mode.SignedFloat)

        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
        ' After any typing the sort options are disabled, so the row order cannot be changed while
        ' marks are being entered.
        grpSort.Enabled = False
    End Sub

    ''' <summary>
    ''' Enter and the arrow keys move the current cell within the editable area, and each move
    ''' re-runs Grid_EnterCell.
    ''' </summary>
    Private Sub TxtTemp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTemp.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000

        If KeyCode = Keys.Enter Then
            MoveDown()
        ElseIf KeyCode = Keys.Left Then
            MoveLeft()
        ElseIf KeyCode = Keys.Up Then
            MoveUp()
        ElseIf KeyCode = Keys.Right Then
            MoveRight()
        ElseIf KeyCode = Keys.Down Then
            MoveDown()
        End If
    End Sub

    ''' <summary>
    ''' Without Display permission the grid is not filled, and nothing can be saved, because
    ''' SaveData refuses an empty grid.
    ''' </summary>
    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display marks.", MsgBoxStyle.Information)
            Exit Sub
        End If
        FillGrid()
    End Sub

End Class
