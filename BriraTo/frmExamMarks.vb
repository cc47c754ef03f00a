''' <summary>
''' A form for entering and editing each student's marks per subject for one exam, course and part
''' in the current session. Choosing an exam name, course code or part calls CheckExist, which looks
''' up ExamSeqId. A nonzero id runs PrintData and then FillGrid, which lists the students, adds one
''' column per subject and a TOTAL column, and then loads stored marks through filDataInGrid. A
''' floating TxtTemp box sits over the current grid cell, and each edit is written back to the cell
''' and re-totalled. SaveData either replaces all stored marks for ExamSeqId with the grid contents
''' or deletes them, all in one transaction.
''' </summary>
Public Class frmExamMarks
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Mode flag compared against GC__ADDNEW, GC__MODIFY and GC__DELETE; it is public so the code
    ''' that opens the form can set it, and the delete handlers switch it only for the duration of
    ''' one SaveData call.
    ''' </summary>
    Public ByteOperation As Byte
    ''' <summary>
    ''' Each flag on this object (AddNew, Modify, Delete, Display, Print) counts as granted only
    ''' when it equals "Y".
    ''' </summary>
    Dim Perm As New PermissionOnCCC(920)
    ''' <summary>
    ''' Zero means no exam matches the current selection; FillGrid, the sort radio handlers and
    ''' SaveData all treat zero as "nothing loaded".
    ''' </summary>
    Dim ExamSeqId As Long
    Dim PartSeqNo As Byte

    Private Sub frmExamMarks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim CnnExamMarks As Object = New OleDb.OleDbConnection()
        Dim CmmExamMarks As OleDb.OleDbCommand
        Dim PrdExamMarks As OleDb.OleDbDataReader

        ' Fills the exam-name list from the current session's exams and the course list from
        ' active courses, then calls FillGrid while ExamSeqId is still zero, so only the header
        ' layout is drawn.
        CnnExamMarks.ConnectionString = ConString
        CnnExamMarks.Open()
        Me.MdiParent = MDIParent1
        ' Both ids are reset before FillGrid so that it stops after the headings.
        PartSeqNo = 0
        ExamSeqId = 0
        CmmExamMarks = New OleDb.OleDbCommand("Select Distinct ExamName From P_Exams Where SessionCode=" & G__CUR_SESSIONCODE, CnnExamMarks)
        PrdExamMarks = CmmExamMarks.ExecuteReader()
        While PrdExamMarks.Read()
            cmbExamName.Items.Add(Trim(PrdExamMarks.GetString(0)))
        End While
        CmmExamMarks = Nothing
        PrdExamMarks = Nothing
        ' Default shown until PrintData replaces it with the stored exam type.
        cmbExamType.Text = "University"
        CmmExamMarks = New OleDb.OleDbCommand("Select CourseCode From P_Course Where Active='Y'", CnnExamMarks)
        PrdExamMarks = CmmExamMarks.ExecuteReader()
        While PrdExamMarks.Read()
            cmbCourseCode.Items.Add(Trim(PrdExamMarks.GetString(0)))
        End While
        CmmExamMarks = Nothing
        PrdExamMarks = Nothing
        CnnExamMarks.Close()
        FillGrid()
    End Sub

    Private Sub frmExamMarks_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim myKeyAscii As Short
        myKeyAscii = Asc(e.KeyChar)
        ' Escape closes the form. Enter acts as Tab everywhere except TxtTemp, whose own KeyDown
        ' handler uses Enter to move down a row.
        If myKeyAscii = vbKeyEscape Then
            Call ExitPoint()
        ElseIf myKeyAscii = vbKeyReturn And Not Me.ActiveControl.Name = TxtTemp.Name Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(myKeyAscii)
        ' A key code of zero marks the key as handled, so the control never receives it.
        If myKeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub frmExamMarks_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim MyKey As Short
        Dim MyState As Short
        MyKey = e.KeyCode
        ' Dividing KeyData by &H10000 shifts the modifier bits down, and Control is &H20000, so
        ' MyState = 2 means Ctrl with no other modifier. Ctrl+S saves and Ctrl+D deletes.
        MyState = e.KeyData \ &H10000
        If MyKey = Keys.S And MyState = 2 Then
            Call SaveData()
        ElseIf MyKey = Keys.D And MyState = 2 And Not ByteOperation = GC__ADDNEW Then
            ' SaveData sets the mode to GC__MODIFY when the user cancels a delete, so the old mode
            ' is restored only if the flag is still GC__DELETE. Example: in add mode after a
            ' cancel the mode ends as GC__MODIFY; after a refused permission it returns to its
            ' previous value.
            Dim PrevOperation As Byte = ByteOperation
            ByteOperation = GC__DELETE
            Call SaveData()
            If ByteOperation = GC__DELETE Then ByteOperation = PrevOperation
        End If
    End Sub

    Private Sub cmbExamName_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbExamName.SelectedValueChanged
        Call CheckExist()
    End Sub

    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim CnnMarksEntry As Object = New OleDb.OleDbConnection()
        Dim CmmMarksEntry As OleDb.OleDbCommand
        Dim PrdMarksEntry As OleDb.OleDbDataReader
        CnnMarksEntry.ConnectionString = ConString
        CnnMarksEntry.Open()
        ' Shows the course description, then reloads the part list for this course. PartSeqNo is
        ' cleared first so CheckExist does not use a part from the previous course.
        CmmMarksEntry = New OleDb.OleDbCommand("Select Course_Desc From P_Course Where CourseCode=?", CnnMarksEntry)
        CmmMarksEntry.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        txtCourseName.Text = Trim(CStr(CmmMarksEntry.ExecuteScalar()))
        CmmMarksEntry = Nothing

        CmmMarksEntry = New OleDb.OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", CnnMarksEntry)
        CmmMarksEntry.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        PrdMarksEntry = CmmMarksEntry.ExecuteReader()
        cmbPart.Items.Clear()
        PartSeqNo = 0
        While PrdMarksEntry.Read()
            cmbPart.Items.Add(Trim(PrdMarksEntry.GetString(0)))
        End While
        CmmMarksEntry = Nothing
        PrdMarksEntry = Nothing

        CnnMarksEntry.Close()
        Call CheckExist()
    End Sub

    Private Sub cmbPart_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPart.SelectedValueChanged
        ' The part is resolved from the displayed course and part texts before the exam lookup
        ' runs.
        PartSeqNo = GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text)
        Call CheckExist()
    End Sub

    Private Sub CheckExist()
        ' The lookup key is session, exam name, course and part, so a change to any of the three
        ' combos runs it again.
        ExamSeqId = GetExamSeqID(G__CUR_SESSIONCODE, cmbExamName.Text, cmbCourseCode.Text, PartSeqNo)
        If Not ExamSeqId = 0 Then
            Call PrintData()
        Else
            ' No exam matches, so the grid drops back to the bare header layout.
            Call FillGrid()
        End If

    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub rdbReg_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbReg.CheckedChanged
        ' A sort choice only matters once an exam is loaded. CheckedChanged fires on the radio
        ' that loses its check and on the one that gains it, so a single switch reloads the grid
        ' twice.
        If ExamSeqId <> 0 Then
            Call FillGrid()
        End If
    End Sub

    Private Sub rdbEnrollment_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbEnrollment.CheckedChanged
        If ExamSeqId <> 0 Then
            Call FillGrid()
        End If
    End Sub

    Private Sub rdbStudName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbStudName.CheckedChanged
        If ExamSeqId <> 0 Then
            Call FillGrid()
        End If
    End Sub

    Private Sub FillGrid()
        Dim CnnReport As Object = New OleDb.OleDbConnection()
        Dim CmmReport As OleDb.OleDbCommand
        Dim PrdReport As OleDb.OleDbDataReader
        CnnReport.ConnectionString = ConString
        CnnReport.open()
        ' Layout: rows 0-2 and columns 0-4 are hidden. Row 3 holds maximum marks and row 4 the
        ' headings. Students start at row 5, columns 5-8 hold student details, subjects start at
        ' column 9, and the last column is TOTAL.
        Grid.Clear()
        TxtTemp.Text = ""
        grpSort.Enabled = True
        Grid.Rows = 6
        Grid.Cols = 10
        Grid.RowHeight(0) = 0 : Grid.RowHeight(1) = 0 : Grid.RowHeight(2) = 0
        Grid.ColWidth(0) = 0 : Grid.ColWidth(1) = 0 : Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0 : Grid.ColWidth(4) = 0
        Grid.ColWidth(5) = 1000 : Grid.ColWidth(6) = 2000
        Grid.ColWidth(7) = 2000 : Grid.ColWidth(8) = 2000
        Grid.TextMatrix(4, 5) = "Reg. Number"
        Grid.TextMatrix(4, 6) = "Enrollment Number"
        Grid.TextMatrix(4, 7) = "Student's Name"
        Grid.TextMatrix(4, 8) = "Father's Name"
        Grid.TextMatrix(3, 8) = "Max.Marks---->"
        ' With no exam selected, the grid keeps only the empty headings.
        If ExamSeqId = 0 Then
            Exit Sub
        End If
        Dim StdSortBy As String
        ' Sorting is done in the query, so changing the sort reloads the grid from the database
        ' and drops any unsaved edits.
        If rdbReg.Checked Then
            StdSortBy = " Order By P_Student.Registration_No"
        ElseIf rdbEnrollment.Checked Then
            StdSortBy = " Order By Enrollment_No"
        Else
            StdSortBy = " Order By StudentName"
        End If

        ' The session and part number are concatenated into the SQL, and the course code is passed
        ' as a parameter.
        CmmReport = New OleDb.OleDbCommand("Select P_Student.Registration_No,Enrollment_No,StudentName,FatherName From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=" & G__CUR_SESSIONCODE & _
                        " And CourseCode=? And Part_Seq_No=" & CStr(PartSeqNo) & StdSortBy, CnnReport)
        CmmReport.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        PrdReport = CmmReport.ExecuteReader()

        Dim XX As Integer, YY As Integer
        YY = 5
        ' Each student fills the current row and adds one more, so the loop leaves one spare blank
        ' row. Example: 3 students take Rows from 6 to 9, fill rows 5-7 and leave row 8 empty.
        While PrdReport.Read()
            Grid.TextMatrix(YY, 5) = CStr(PrdReport.GetInt64(0))
            Grid.TextMatrix(YY, 6) = PrdReport.GetString(1)
            Grid.TextMatrix(YY, 7) = PrdReport.GetString(2)
            Grid.TextMatrix(YY, 8) = PrdReport.GetString(3)
            Grid.Rows = Grid.Rows + 1
            YY = YY + 1
        End While
        CmmReport = Nothing
        PrdReport = Nothing
        CmmReport = New OleDb.OleDbCommand("Select SubjectCode,MaxMarks From P_ExamSubjects Where ExamSeqID=" & CStr(ExamSeqId), CnnReport)
        PrdReport = CmmReport.ExecuteReader()
        XX = 9

        ' Each subject writes its maximum in row 3 and its code in row 4, then adds a column, so
        ' afterwards XX points at the last column. Example: 4 subjects fill columns 9-12, Cols
        ' becomes 14 and TOTAL goes in column 13.
        Dim TotMaxMarks As Double
        TotMaxMarks = 0
        While PrdReport.Read()
            TotMaxMarks = TotMaxMarks + PrdReport.GetDouble(1)
            Grid.TextMatrix(3, XX) = CStr(PrdReport.GetDouble(1))
            Grid.TextMatrix(4, XX) = PrdReport.GetString(0)
            Grid.ColWidth(XX) = 1000
            Grid.ColAlignment(XX) = 3
            Grid.Cols = Grid.Cols + 1
            XX = XX + 1
        End While
        CmmReport = Nothing
        PrdReport = Nothing
        ' The TOTAL column's maximum is the sum of the subject maximums. With no subjects, TOTAL
        ' sits in column 9 with maximum 0.
        Grid.TextMatrix(3, XX) = CStr(TotMaxMarks)
        Grid.TextMatrix(4, XX) = "TOTAL"
        Grid.ColWidth(XX) = 1000
        Grid.ColAlignment(XX) = 3
        ' Drops the spare blank row left by the student loop, but never goes below one data row.
        If Grid.Rows > Grid.FixedRows + 1 Then
            Grid.Rows = Grid.Rows - 1
        End If
        Call filDataInGrid()
        ' Moving to another cell first makes the second move a real change of cell, so EnterCell
        ' fires and TxtTemp is placed over the first editable cell.
        Grid.Row = Grid.FixedRows - 2 : Grid.Col = Grid.FixedCols - 2
        Grid.Row = Grid.FixedRows : Grid.Col = Grid.FixedCols
        CnnReport.Close()
    End Sub

    Private Sub filDataInGrid()
        Dim XX As Integer, YY As Integer, XLMark As Double
        TxtTemp.Visible = False
        ' An empty first student cell means no students were loaded, so there are no marks to
        ' fetch.
        If Trim(Grid.TextMatrix(Grid.FixedRows, 5)) = "" Then
            Exit Sub
        End If
        ' Cols - 2 stops before the TOTAL column, which setTotalInGrid computes instead.
        For XX = Grid.FixedCols To Grid.Cols - 2
            YY = Grid.FixedRows
            While YY < Grid.Rows
                XLMark = getMarksOfStudent(Grid.TextMatrix(YY, 5), ExamSeqId, Grid.TextMatrix(4, XX))
                ' getMarksOfStudent returns -999999 for a cell to show as "A" and -888888 for a
                ' cell to leave blank. Any other value is shown as the mark.
                If XLMark = -999999 Then
                    Grid.TextMatrix(YY, XX) = "A"
                ElseIf XLMark = -888888 Then
                    Grid.TextMatrix(YY, XX) = ""
                Else
                    Grid.TextMatrix(YY, XX) = CStr(XLMark)
                End If
                YY = YY + 1
            End While
        Next
        ' Totals are filled in only after every subject column of every row has been loaded.
        YY = Grid.FixedRows
        While YY < Grid.Rows
            Call setTotalInGrid(YY)
            YY = YY + 1
        End While
        TxtTemp.Visible = True
    End Sub
    ''' <summary>
    ''' Sums the subject cells of row rr and skips "A" (in any case) and blanks. Val reads the
    ''' leading number, so "12x" counts as 12. Example: "45", "A", "", "30.5" gives 75.5. A row
    ''' holding only "A" and blank cells gets a blank total rather than 0.
    ''' </summary>
    Private Sub setTotalInGrid(ByVal rr As Integer)
        Dim XX As Integer, TtlMarks As Double, IsAnyNonBlank As Boolean
        IsAnyNonBlank = False
        XX = Grid.FixedCols
        TtlMarks = 0
        While XX < Grid.Cols - 1
            If Not (UCase(Trim(Grid.TextMatrix(rr, XX))) = "A" Or Trim(Grid.TextMatrix(rr, XX)) = "") Then
                TtlMarks = TtlMarks + Val(Grid.TextMatrix(rr, XX))
                IsAnyNonBlank = True
            End If
            XX = XX + 1
        End While
        If IsAnyNonBlank Then
            Grid.TextMatrix(rr, Grid.Cols - 1) = CStr(TtlMarks)
        Else
            Grid.TextMatrix(rr, Grid.Cols - 1) = ""
        End If
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Call SaveData()
    End Sub

    Private Sub cmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDel.Click
        ' Same temporary switch to delete mode as Ctrl+D in frmExamMarks_KeyDown.
        Dim PrevOperation As Byte = ByteOperation
        ByteOperation = GC__DELETE
        Call SaveData()
        If ByteOperation = GC__DELETE Then ByteOperation = PrevOperation
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Call ExitPoint()
    End Sub
    Private Sub SaveData()
        ' Permission is checked against the current mode before any database work.
        If Not Perm.AddNew = "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new marks.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not Perm.Modify = "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify marks.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not Perm.Delete = "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete marks.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The connection is opened before validation, so every early exit below must close it.
        Dim CnnMarksEntry As Object = New OleDb.OleDbConnection()
        Dim CmmMarksEntry As OleDb.OleDbCommand
        Dim TrnMarksEntry As OleDb.OleDbTransaction
        Dim errobj As Exception, XX As Integer, YY As Integer
        CnnMarksEntry.ConnectionString = ConString
        CnnMarksEntry.Open()
        If Trim(cmbExamName.Text) = "" Then
            MsgBox("Exam. Name Should Not Be Blank", vbCritical)
            cmbExamName.Focus()
            CnnMarksEntry.Close()
            Exit Sub
        End If
        If Trim(cmbCourseCode.Text) = "" Then
            MsgBox("Course Code Should Not be Blank", vbCritical)
            cmbCourseCode.Focus()
            CnnMarksEntry.Close()
            Exit Sub
        End If
        If Trim(cmbPart.Text) = "" Then
            MsgBox("Course Part Should Not be Blank", vbCritical)
            cmbPart.Focus()
            CnnMarksEntry.Close()
            Exit Sub
        End If
        If ExamSeqId = 0 Then
            MsgBox("There are no any examinations are added for the selected course & part in the current session. First do it from Examination->Exam.Details Menu", vbCritical)
            cmbExamName.Focus()
            CnnMarksEntry.Close()
            Exit Sub
        End If

        ' No students: at most one data row, and its registration cell is empty.
        If Grid.Rows <= Grid.FixedRows + 1 And Trim(Grid.TextMatrix(Grid.FixedRows, 5)) = "" Then
            MsgBox("There are no any students in selected course.", MsgBoxStyle.Critical)
            cmbPart.Focus()
            CnnMarksEntry.Close()
            Exit Sub
        End If
        ' At most one column beyond the fixed columns means only TOTAL exists, so there are no
        ' subjects.
        If Grid.Cols <= Grid.FixedCols + 1 Then
            MsgBox("There are no any subjects are added in selected exam for the selected course & part. First do it from Examination->Exam.Details Menu", MsgBoxStyle.Critical)
            cmbExamName.Focus()
            CnnMarksEntry.Close()
            Exit Sub
        End If

        ' ShowQuit asks for confirmation of the given operation and leaves the answer in MYQUIT.
        Call ShowQuit(ByteOperation)
        ' Only MYQUIT = YES goes ahead. Any other answer counts as a cancel.
        If MYQUIT = YES Then
            TrnMarksEntry = CnnMarksEntry.BeginTransaction()
            Try
                If ByteOperation = GC__ADDNEW Or ByteOperation = GC__MODIFY Then

                    ' Add and modify both delete every stored mark for the exam and then re-insert
                    ' the grid contents. The grid therefore becomes the complete record, and
                    ' cleared cells disappear from the database.
                    CmmMarksEntry = New OleDb.OleDbCommand("Delete From P_ExamMarks Where ExamSeqID=?", CnnMarksEntry)
                    CmmMarksEntry.Parameters.Add(New OleDb.OleDbParameter("@ExamSeqID", ExamSeqId))
                    CmmMarksEntry.Transaction = TrnMarksEntry
                    CmmMarksEntry.ExecuteNonQuery()
                    For XX = Grid.FixedCols To Grid.Cols - 2
                        For YY = Grid.FixedRows To Grid.Rows - 1
                            ' Blank cells insert nothing. Each non-blank subject cell (columns up
                            ' to Cols - 2, which excludes TOTAL) becomes one row.
                            If Trim(Grid.TextMatrix(YY, XX)) <> "" Then
                                CmmMarksEntry = New OleDb.OleDbCommand("Insert Into P_ExamMarks (ExamSeqID,SubjectCode,Registration_No,Present,ObtMarks) Values(?,?,?,?,?)", CnnMarksEntry)
                                CmmMarksEntry.Parameters.Add(New OleDb.OleDbParameter("@ExamSeqID", ExamSeqId))
                                CmmMarksEntry.Parameters.Add(New OleDb.OleDbParameter("@SubjectCode", Trim(Grid.TextMatrix(4, XX))))
                                CmmMarksEntry.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", Grid.TextMatrix(YY, 5)))
                                ' "A" is stored as Present = "N" with ObtMarks 0. Any other text
                                ' is stored as Present = "Y", with the cell text passed as the
                                ' marks.
                                CmmMarksEntry.Parameters.Add(New OleDb.OleDbParameter("@Present", IIf(UCase(Trim(Grid.TextMatrix(YY, XX))) = "A", "N", "Y")))
                                CmmMarksEntry.Parameters.Add(New OleDb.OleDbParameter("@ObtMarks", IIf(UCase(Trim(Grid.TextMatrix(YY, XX))) = "A", 0, Grid.TextMatrix(YY, XX))))
                                CmmMarksEntry.Transaction = TrnMarksEntry
                                CmmMarksEntry.ExecuteNonQuery()
                            End If
                        Next
                    Next
                ElseIf ByteOperation = GC__DELETE Then
                    CmmMarksEntry = New OleDb.OleDbCommand("Delete From P_ExamMarks Where ExamSeqID=?", CnnMarksEntry)
                    CmmMarksEntry.Parameters.Add(New OleDb.OleDbParameter("@ExamSeqID", ExamSeqId))
                    CmmMarksEntry.Transaction = TrnMarksEntry
                    CmmMarksEntry.ExecuteNonQuery()
                End If
                ' Commit covers the delete and all inserts together. Any exception rolls all of
                ' them back, so the old marks stay.
                TrnMarksEntry.Commit()
                CnnMarksEntry.Close()
            Catch errobj
                MsgBox(errobj.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", vbCritical)
                TrnMarksEntry.Rollback()
                CnnMarksEntry.Close()
            End Try
            ' The form closes and ShowMarksEntry is called with GC__ADDNEW whether the commit
            ' succeeded or was rolled back.
            Me.Close()
            ShowMarksEntry(GC__ADDNEW)
        Else
            ' A cancelled delete leaves the form in modify mode.
            If ByteOperation = GC__DELETE Then
                ByteOperation = GC__MODIFY
            End If
        End If
    End Sub

    Private Sub PrintData()
        ' Without display permission nothing is reloaded, and the grid keeps whatever it showed
        ' before.
        If Not Perm.Display = "Y" Then
            MsgBox("You are not authorised to display the marks.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim CnnMarksEntry As Object = New OleDb.OleDbConnection()
        Dim CmmMarksEntry As OleDb.OleDbCommand
        Dim PrdMarksEntry As OleDb.OleDbDataReader

        CnnMarksEntry.ConnectionString = ConString
        CnnMarksEntry.Open()
        ' Only ExamType is read here. The grid itself is rebuilt by FillGrid.
        CmmMarksEntry = New OleDb.OleDbCommand("Select ExamType From P_Exams Where ExamSeqID=?", CnnMarksEntry)
        CmmMarksEntry.Parameters.Add(New OleDb.OleDbParameter("@ExamSeqID", ExamSeqId))
        PrdMarksEntry = CmmMarksEntry.ExecuteReader()
        If PrdMarksEntry.Read Then
            cmbExamType.Text = Trim(PrdMarksEntry.GetString(0))
        End If
        CnnMarksEntry.Close()
        Call FillGrid()
    End Sub

    Private Sub MoveUp()
        ' Movement is clamped to the student rows and to the subject columns. MoveRight stops at
        ' Cols - 2, so the arrow keys never reach TOTAL.
        If Grid.Row > Grid.FixedRows Then Grid.Row = Grid.Row - 1
    End Sub
    Private Sub MoveDown()
        If Grid.Row < Grid.Rows - 1 Then Grid.Row = Grid.Row + 1
    End Sub
    Private Sub MoveLeft()
        If Grid.Col > Grid.FixedCols Then Grid.Col = Grid.Col - 1
    End Sub
    Private Sub MoveRight()
        If Grid.Col < Grid.Cols - 2 Then Grid.Col = Grid.Col + 1
    End Sub
    Private Sub SetText()

        ' The grid reports cell geometry in twips, and dividing by 15 converts it to pixels at 96
        ' DPI so TxtTemp sits exactly over the cell.
        TxtTemp.Top = Grid.Top + Grid.CellTop / 15
        TxtTemp.Left = Grid.Left + Grid.CellLeft / 15
        TxtTemp.Width = Grid.CellWidth / 15
        TxtTemp.Height = Grid.CellHeight / 15
        TxtTemp.BringToFront()
        ' The box is editable only when IsSubjectChoosen accepts this student's registration
        ' number, the part and the column's subject code. Otherwise the cell is read-only.
        If IsSubjectChoosen(Grid.TextMatrix(Grid.Row, 5), PartSeqNo, 0, Grid.TextMatrix(4, Grid.Col)) Then
            TxtTemp.ReadOnly = False
        Else
            TxtTemp.ReadOnly = True
        End If

    End Sub

    Private Sub Grid_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid.EnterCell
        ' Places the editor before loading the cell text, which also fires TextChanged and
        ' re-totals the row.
        Call SetText()
        TxtTemp.TextAlign = HorizontalAlignment.Center
        TxtTemp.Text = Grid.TextMatrix(Grid.Row, Grid.Col)
    End Sub

    Private Sub TxtTemp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTemp.TextChanged
        ' Each keystroke is mirrored into the grid at once, so SaveData reads the grid and never
        ' reads TxtTemp.
        Grid.TextMatrix(Grid.Row, Grid.Col) = TxtTemp.Text
        Call setTotalInGrid(Grid.Row)
    End Sub
    Private Sub TxtTemp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTemp.KeyPress
        Dim myKeyAscii As Short
        myKeyAscii = Asc(e.KeyChar)
        If myKeyAscii = vbKeyEscape Then
            Exit Sub
        End If
        ' GetDigitForMarks filters the key against the current text in signed-decimal mode and
        ' zeroes the key code to reject it.
        Call GetDigitForMarks(TxtTemp.Text, myKeyAscii, Mode.SignedFloat)
        e.KeyChar = Chr(myKeyAscii)
        If myKeyAscii = 0 Then e.Handled = True
        ' Disabling the sort options once typing starts stops a re-sort from reloading the grid
        ' and discarding unsaved marks. FillGrid turns them back on.
        grpSort.Enabled = False
    End Sub

    Private Sub TxtTemp_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTemp.KeyDown
        Dim MyKey As Short, MyState As Short
        MyKey = e.KeyCode
        MyState = e.KeyData \ &H10000
        ' Enter and the arrow keys move between cells, so Left and Right change cell rather than
        ' moving the caret within the text.
        If MyKey = Keys.Enter Then
            Call MoveDown()
        ElseIf MyKey = Keys.Left Then
            Call MoveLeft()
        ElseIf MyKey = Keys.Up Then
            Call MoveUp()
        ElseIf MyKey = Keys.Right Then
            Call MoveRight()
        ElseIf MyKey = Keys.Down Then
            Call MoveDown()
        End If
    End Sub

    Private Sub cmdSendToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSendToExcel.Click
        ' Export needs the Print permission. It writes the visible grid, columns 5 to Cols - 1, to
        ' a new Excel workbook.
        If Not Perm.Print = "Y" Then
            MsgBox("You are not authorised to print the marks.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim XLapp As Excel.Application, XX As Long, YY As Long
        XLapp = New Excel.ApplicationClass
        XLapp.Caption = "Marks List"
        XLapp.Workbooks.Add()
        ' Column letters come from Chr starting at 65 ("A"), one letter per visible grid column.
        ' Widths are the grid's twips divided by 100. Example: 4 subjects give grid columns 5-13,
        ' which become sheet columns A-I.
        XX = 65
        For YY = 5 To Grid.Cols - 1
            XLapp.Cells.Range(Trim(Chr(CInt(XX))) & "4").ColumnWidth = CInt(Grid.ColWidth(YY) / 100)
            XX = XX + 1
        Next
        ' The loop leaves XX one past the last letter, so this steps back to it for the merged
        ' title ranges.
        XX = XX - 1
        XLapp.Cells.Range("A1:" & Trim(Chr(CInt(XX))) & "1").Merge()
        XLapp.Cells.Range("A1").Value = G__COMPANYNAME
        XLapp.Cells.Range("A1:" & Trim(Chr(CInt(XX))) & "1").Font.Size = 14
        XLapp.Cells.Range("A1:" & Trim(Chr(CInt(XX))) & "1").Font.Bold = True
        XLapp.Cells.Range("A1:" & Trim(Chr(CInt(XX))) & "1").HorizontalAlignment = 3
        XLapp.Cells.Range("A2:" & Trim(Chr(CInt(XX))) & "2").Merge()
        XLapp.Cells.Range("A2").Value = cmbExamName.Text
        XLapp.Cells.Range("A2:" & Trim(Chr(CInt(XX))) & "2").Font.Size = 14
        XLapp.Cells.Range("A2:" & Trim(Chr(CInt(XX))) & "2").Font.Bold = True
        XLapp.Cells.Range("A2:" & Trim(Chr(CInt(XX))) & "2").HorizontalAlignment = 3
        XLapp.Cells.Range("A3:" & Trim(Chr(CInt(XX))) & "3").Merge()
        XLapp.Cells.Range("A3").Value = Trim(txtCourseName.Text) & " " & Trim(cmbPart.Text)
        XLapp.Cells.Range("A3:" & Trim(Chr(CInt(XX))) & "3").Font.Size = 14
        XLapp.Cells.Range("A3:" & Trim(Chr(CInt(XX))) & "3").Font.Bold = True
        XLapp.Cells.Range("A3:" & Trim(Chr(CInt(XX))) & "3").HorizontalAlignment = 3

        XLapp.Cells.Range("A4:" & Trim(Chr(CInt(XX))) & "4").Merge()
        XLapp.Cells.Range("A4").Value = "Marks List"
        XLapp.Cells.Range("A4:" & Trim(Chr(CInt(XX))) & "4").Font.Size = 14
        XLapp.Cells.Range("A4:" & Trim(Chr(CInt(XX))) & "4").Font.Bold = True
        XLapp.Cells.Range("A4:" & Trim(Chr(CInt(XX))) & "4").HorizontalAlignment = 3

        ' Sheet rows 5 and 6 receive grid rows 3 and 4 (maximum marks and headings), so they are
        ' formatted as headers.
        XLapp.Cells.Range("A5:" & Trim(Chr(CInt(XX))) & "6").Font.Size = 10
        XLapp.Cells.Range("A5:" & Trim(Chr(CInt(XX))) & "6").Font.Bold = True
        XLapp.Cells.Range("A5:" & Trim(Chr(CInt(XX))) & "6").HorizontalAlignment = 3
        Dim AA As Long, A1 As Long
        AA = 5
        ' Grid row A1 goes to sheet row AA. Starting both at 3 and 5 puts maximum marks on row 5,
        ' headings on row 6 and the first student on row 7.
        For A1 = 3 To Grid.Rows - 1
            XX = 65
            For YY = 5 To Grid.Cols - 1
                XLapp.Cells.Range(Trim(Chr(CInt(XX))) & Trim(CStr(AA))).Value = Trim(Grid.TextMatrix(A1, YY))
                XX = XX + 1
            Next
            AA = AA + 1
        Next
        ' Both counters end one past the last row and column written, so they are stepped back
        ' before the border is drawn over the table.
        AA = AA - 1
        XX = XX - 1
        XLapp.Cells.Range("A5:" & Trim(Chr(CInt(XX))) & Trim(CStr(AA))).Borders.LineStyle = Excel.XlLineStyle.xlContinuous

        ' Excel is shown only after all cells are written, and the workbook is left open for the
        ' user.
        XLapp.Visible = True
    End Sub


End Class
