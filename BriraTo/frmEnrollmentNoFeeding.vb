''' <summary>
''' Lets the user enter or change enrollment numbers for every student in one course part of the
''' current session, editing them in a grid and saving them all together. Picking a course loads its
''' parts, and picking a part sets PartSeqNo. FillGrid then reloads the grid from the student
''' tables, sorted by the chosen option. A text box floats over the current grid cell and copies
''' each keystroke back into the cell. SaveData checks permissions and asks for confirmation. It
''' then writes column 5 of each grid row back to P_Student in one transaction and reopens the form
''' in add mode.
''' </summary>
Public Class frmEnrollmentNoFeeding
    Public ByteOperation As Byte
    ''' <summary>
    ''' Its AddNew, Modify and Delete flags are compared with "Y" in SaveData to allow or refuse the
    ''' operation held in ByteOperation.
    ''' </summary>
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(900)
    Dim ExamSeqId As Long
    ''' <summary>
    ''' Zero means no part is selected; FillGrid then shows only the header and skips the query.
    ''' </summary>
    Dim PartSeqNo As Byte

    Private Sub frmEnrollmentNoFeeding_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Cn As Object = New OleDb.OleDbConnection
        Dim Cmd As OleDb.OleDbCommand
        Dim Dr As OleDb.OleDbDataReader
        Cn.ConnectionString = DatabaseLibrary.ConString
        Cn.Open()
        Me.MdiParent = My.Forms.MDIParent1
        PartSeqNo = 0
        ExamSeqId = 0
        'Course Code Header
        Cmd = New OleDb.OleDbCommand("Select CourseCode From P_Course Where Active='Y'", Cn)
        Dr = Cmd.ExecuteReader
        Do While Dr.Read
            ' Only courses flagged Active='Y' are offered, trimmed so the text matches the trimmed
            ' codes used in later queries.
            cmbCourseCode.Items.Add(Trim(Dr.GetString(0)))
        Loop
        Cmd = Nothing : Dr = Nothing
        Cn.Close()
        ' PartSeqNo is still 0 here, so the grid is drawn with its header but no student rows.
        FillGrid()
    End Sub

    Private Sub frmEnrollmentNoFeeding_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short

        KeyAscii = Asc(e.KeyChar)
        If KeyAscii = vbKeyEscape Then
            ExitPoint()
        ElseIf KeyAscii = vbKeyReturn And Me.ActiveControl.Name <> TxtTemp.Name Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub frmEnrollmentNoFeeding_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short
        Dim Shift As Short
        KeyCode = e.KeyCode
        ' KeyData carries modifier bits above the key code, so dividing by &H10000 leaves 1 for
        ' Shift, 2 for Control and 4 for Alt; Ctrl+S gives &H20053 \ &H10000 = 2.
        Shift = e.KeyData \ &H10000
        If KeyCode = Keys.S And Shift = 2 Then
            SaveData()
        ElseIf KeyCode = Keys.D And Shift = 2 Then
            ' Ctrl+D is ignored while the form is in add mode and otherwise switches the operation
            ' to delete before saving.
            If ByteOperation <> GC__ADDNEW Then
                ByteOperation = GC__DELETE
                SaveData()
            End If
        End If
    End Sub

    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim Cn As Object = New OleDb.OleDbConnection
        Dim Cmd As OleDb.OleDbCommand
        Dim Dr As OleDb.OleDbDataReader
        Cn.ConnectionString = DatabaseLibrary.ConString
        Cn.Open()

        'Course Name
        Cmd = New OleDb.OleDbCommand("Select Course_Desc From P_Course Where CourseCode=?", Cn)
        Cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        txtCourseName.Text = Trim(Cmd.ExecuteScalar)

        'Course Part
        Cmd = Nothing
        Cmd = New OleDb.OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", Cn)
        Cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        Dr = Cmd.ExecuteReader
        cmbPart.Items.Clear()
        ' Changing the course clears the part list and resets PartSeqNo, so the grid reloaded by
        ' CheckExist is empty until a part is chosen again.
        PartSeqNo = 0
        Do While Dr.Read
            cmbPart.Items.Add(Trim(Dr.GetString(0)))
        Loop
        Cmd = Nothing : Dr = Nothing

        Cn.Close()
        CheckExist()
    End Sub

    Private Sub cmbPart_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPart.SelectedValueChanged
        PartSeqNo = DatabaseLibrary.GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text)
        CheckExist()
    End Sub

    Private Sub CheckExist()
        FillGrid()
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub rdbReg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbReg.CheckedChanged
        ' The sort options only reload the grid once a part is selected; before that the grid has
        ' no rows to reorder.
        If PartSeqNo <> 0 Then
            FillGrid()
        End If
    End Sub

    Private Sub rdbEnrollment_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbEnrollment.CheckedChanged
        If PartSeqNo <> 0 Then
            FillGrid()
        End If
    End Sub

    Private Sub rdbStudName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbStudName.CheckedChanged
        If PartSeqNo <> 0 Then
            FillGrid()
        End If
    End Sub

    Private Sub FillGrid()
        Dim Cn As Object = New OleDb.OleDbConnection
        Dim Cmd As OleDb.OleDbCommand
        Dim Dr As OleDb.OleDbDataReader
        Dim SortBy As String
        Dim iRowCnt As Integer
        Cn.ConnectionString = DatabaseLibrary.ConString
        Cn.open()

        Grid.Clear()
        TxtTemp.Text = ""
        grpSort.Enabled = True
        Grid.Rows = 6
        Grid.Cols = 6
        ' Rows 0 to 3 and columns 0 to 1 get zero size and stay hidden. Row 4 holds the captions
        ' and student data starts at row 5.
        Grid.RowHeight(0) = 0
        Grid.RowHeight(1) = 0
        Grid.RowHeight(2) = 0
        Grid.RowHeight(3) = 0
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 1500
        Grid.ColWidth(3) = 2500
        Grid.ColWidth(4) = 2500
        Grid.ColWidth(5) = 3500
        Grid.TextMatrix(4, 2) = "Reg. Number"
        Grid.TextMatrix(4, 3) = "Student's Name"
        Grid.TextMatrix(4, 4) = "Father's Name"
        Grid.TextMatrix(4, 5) = "Enrollment Number"
        Grid.ColAlignment(5) = 1
        ' The header is rebuilt even when no part is chosen, so switching courses always leaves a
        ' clean grid.
        If PartSeqNo = 0 Then Cn.Close() : Exit Sub

        If rdbReg.Checked = True Then
            SortBy = " Order By P_Student.Registration_No"
        ElseIf rdbEnrollment.Checked = True Then
            SortBy = " Order By Enrollment_No"
        Else
            SortBy = " Order By StudentName"
        End If

        Cmd = New OleDb.OleDbCommand("Select P_Student.Registration_No,Enrollment_No,StudentName,FatherName From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=? And CourseCode=? And Part_Seq_No=?" & SortBy, Cn)
        Cmd.Parameters.Add(New OleDb.OleDbParameter("@SessionCode", G__CUR_SESSIONCODE))
        Cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        Cmd.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", CInt(PartSeqNo)))
        Dr = Cmd.ExecuteReader
        ' Each student read fills row iRowCnt and adds one row, so the grid always keeps one empty
        ' row after the last filled one. With 3 students, Rows grows from 6 to 9 and rows 5 to 7
        ' hold data.
        iRowCnt = 5
        Do While Dr.Read
            Grid.TextMatrix(iRowCnt, 2) = Dr.GetInt64(0)
            Grid.TextMatrix(iRowCnt, 3) = Dr.GetString(2)
            Grid.TextMatrix(iRowCnt, 4) = Dr.GetString(3)
            Grid.TextMatrix(iRowCnt, 5) = Trim(Dr.GetString(1))
            Grid.Rows = Grid.Rows + 1
            iRowCnt = iRowCnt + 1
        Loop
        Cmd = Nothing : Dr = Nothing
        ' If iRowCnt is still 5, no student was found, and the cell editor is hidden so nothing
        ' can be typed into an empty grid.
        If iRowCnt = 5 Then
            TxtTemp.Visible = False
        Else
            TxtTemp.Visible = True
        End If
        ' Removes the trailing empty row added by the last loop pass, so SaveData does not write a
        ' blank row.
        If Grid.Rows > Grid.FixedRows + 1 Then Grid.Rows = Grid.Rows - 1
        ' Moving the current cell away and back changes the position even if it was already on the
        ' first editable cell, so the grid's EnterCell handler repositions and reloads TxtTemp.
        Grid.Row = Grid.FixedRows - 2 : Grid.Col = Grid.FixedCols - 2
        Grid.Row = Grid.FixedRows : Grid.Col = Grid.FixedCols
        Cn.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub

    Private Sub SaveData()
        ' Each check applies only to the operation in ByteOperation, so a missing permission
        ' blocks just that kind of save.
        If Perm.AddNew <> "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add Enrollment Number.", MsgBoxStyle.Information) : Exit Sub
        ElseIf Perm.Modify <> "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify Enrollment Number.", MsgBoxStyle.Information) : Exit Sub
        ElseIf Perm.Delete <> "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete Enrollment Number.", MsgBoxStyle.Information) : Exit Sub
        End If
        Dim Cn As Object = New OleDb.OleDbConnection
        Dim Cmd As OleDb.OleDbCommand
        Dim i As Integer
        Cn.ConnectionString = DatabaseLibrary.ConString
        Cn.open()
        If Trim(cmbCourseCode.Text) = "" Then
            MsgBox("Course Code Should Not be Blank", MsgBoxStyle.Critical)
            cmbCourseCode.Focus()
            Cn.Close() : Exit Sub
        ElseIf Trim(cmbPart.Text) = "" Then
            MsgBox("Course Part Should Not be Blank", MsgBoxStyle.Critical)
            cmbPart.Focus()
            Cn.Close() : Exit Sub
        ElseIf Grid.Rows <= Grid.FixedRows + 1 And Trim(Grid.TextMatrix(Grid.FixedRows, 2)) = "" Then
            MsgBox("There are no any students in selected course.", MsgBoxStyle.Critical)
            cmbPart.Focus()
            Cn.Close() : Exit Sub
        End If
        ' ShowQuit asks for confirmation and leaves the answer in MYQUIT, which decides below
        ' whether anything is written.
        ShowQuit(ByteOperation)

        Dim myTrans As OleDb.OleDbTransaction
        If MYQUIT = YES Then
            myTrans = Cn.BeginTransaction
            Try
                If ByteOperation = GC__ADDNEW Or ByteOperation = GC__MODIFY Then
                    ' Every row from FixedRows to the last is written, using the hidden-free
                    ' column 2 registration number as the key and the trimmed column 5 text as the
                    ' new enrollment number, including unchanged rows.
                    For i = Grid.FixedRows To Grid.Rows - 1
                        Cmd = New OleDb.OleDbCommand("Update P_Student Set Enrollment_No=? Where Registration_No=?", Cn)
                        Cmd.Parameters.Add(New OleDb.OleDbParameter("@Enrollment_No", Trim(Grid.TextMatrix(i, 5))))
                        Cmd.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", Grid.TextMatrix(i, 2)))
                        Cmd.Transaction = myTrans
                        ' All updates share myTrans, so a failure on any row rolls back the rows
                        ' already written in this save.
                        Cmd.ExecuteNonQuery()
                    Next
                End If
                myTrans.Commit()
                Cn.Close()
            Catch myTransError As Exception
                MsgBox(myTransError.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                myTrans.Rollback()
                Cn.Close()
            End Try
            Me.Close()
            ' After closing, the form is reopened in add mode, which reloads the course list and
            ' starts with an empty grid.
            ShowEnrollmentNoFeeding(GC__ADDNEW)
        ElseIf ByteOperation = GC__DELETE Then
            ' A declined delete falls back to modify mode, so a later Ctrl+S saves the edits
            ' instead.
            ByteOperation = GC__MODIFY
        End If
        Cn.Close()
    End Sub

    Private Sub MoveUp()
        If (Grid.Row > Grid.FixedRows) Then
            Grid.Row = Grid.Row - 1
        End If
    End Sub

    Private Sub MoveDown()
        If (Grid.Row < Grid.Rows - 1) Then
            Grid.Row = Grid.Row + 1
            ' With carry-over on, moving down into an empty enrollment cell copies the number from
            ' the row above. Setting Grid.Row first fires EnterCell, which loads the cell into
            ' TxtTemp, and this assignment then overwrites it and is copied back to the grid by
            ' TxtTemp_TextChanged.
            If chkCarry.Checked = True And Grid.Row > Grid.FixedRows And Grid.Col = 5 And Trim(Grid.TextMatrix(Grid.Row, Grid.Col)) = "" Then
                TxtTemp.Text = Trim(Grid.TextMatrix(Grid.Row - 1, Grid.Col))
            End If
        End If
    End Sub

    Private Sub MoveLeft()
        If (Grid.Col > Grid.FixedCols) Then
            Grid.Col = Grid.Col - 1
        End If
    End Sub

    Private Sub MoveRight()
        If (Grid.Col < Grid.Cols - 1) Then
            Grid.Col = Grid.Col + 1
        End If
    End Sub

    Private Sub SetText()
        ' Places and sizes the editor over the current cell. The grid's cell measurements are
        ' divided by 15 before being applied to the text box.
        TxtTemp.Top = Grid.Top + (Grid.CellTop / 15)
        TxtTemp.Left = Grid.Left + (Grid.CellLeft / 15)
        TxtTemp.Width = Grid.CellWidth / 15
        TxtTemp.Height = Grid.CellHeight / 15
        TxtTemp.BringToFront()
    End Sub

    Private Sub Grid_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid.EnterCell
        SetText()
        TxtTemp.TextAlign = HorizontalAlignment.Left
        ' Loading the cell text here also fires TxtTemp_TextChanged, which writes the same value
        ' back, so the cell is unchanged.
        TxtTemp.Text = Grid.TextMatrix(Grid.Row, Grid.Col)
    End Sub

    Private Sub TxtTemp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTemp.TextChanged
        ' Writes each edit straight into whichever cell is current, so the grid always holds what
        ' SaveData will store.
        Grid.TextMatrix(Grid.Row, Grid.Col) = TxtTemp.Text ' New value
    End Sub

    Private Sub TxtTemp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTemp.KeyPress
        Dim iAnsiCode As Short
        iAnsiCode = Asc(e.KeyChar)
        If iAnsiCode = vbKeyEscape Then
            Exit Sub
        Else
            e.KeyChar = Chr(iAnsiCode)
            If (iAnsiCode = 0) Then
                e.Handled = True
            End If
        End If
        ' Sorting is blocked once typing starts, because a re-sort calls FillGrid and would reload
        ' the data and drop unsaved edits; FillGrid enables it again.
        grpSort.Enabled = False
    End Sub

    Private Sub TxtTemp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTemp.KeyDown
        Dim KeyCode As Short
        Dim Shift As Short
        KeyCode = e.KeyCode
        Shift = e.KeyData \ &H10000
        ' Enter and Down both call MoveDown, so Enter also applies the carry-over rule; the edges
        ' of the editable area stop the moves.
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
End Class
