' Lets a user view and feed roll numbers for the students of one course part in one session, using
' a flex grid whose current cell is edited through the overlaid TxtTemp box. Load fills the
' session and course lists. Choosing a session, course or part refreshes the semester choices and
' calls FillGrid, which lists the matching students with their stored roll numbers. Each edit in
' TxtTemp is written straight into the grid, and SaveData later replaces every listed student's
' roll number for the selected part inside one transaction. The PartSeqNo field, set when a part
' is picked, is used both for the roll-number lookup and for the rows that are written.
Imports System.Data.OleDb

Public Class frmRollNumberFeeding
    Public ByteOperation As Byte
    ''' <summary>
    ''' Permission flags for this screen: Display gates the Show List button and AddNew gates
    ''' saving.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(911)
    Dim SessionCode As Byte
    Dim strCourseCode As String
    Dim strPart As String
    ''' <summary>
    ''' Sequence number of the selected part, set only by cmbPart_SelectedValueChanged. Changing the
    ''' course leaves the old value here until a new part is chosen.
    ''' </summary>
    Dim PartSeqNo As Byte
    Dim NoOfCP As Byte
    Dim NoOfOP As Byte
    Dim NominalType As String

    Private Sub frmRollNumberFeeding_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Cmd As OleDbCommand
        Dim RecordSet As OleDbDataReader
        Dim ConnectionString As Object = New OleDbConnection
        ConnectionString.ConnectionString = ConString
        ConnectionString.Open()
        Me.MdiParent = MDIParent1
        Cmd = New OleDbCommand("Select SessionCode From P_Session", ConnectionString)
        RecordSet = Cmd.ExecuteReader()
        Do While RecordSet.Read()
            ' Trim turns the byte code into a string for the combo.
            Me.cmbSessionCode.Items.Add(Trim(RecordSet.GetByte(0)))
        Loop
        Cmd = Nothing
        RecordSet = Nothing
        cmbSessionCode.Text = Trim(G__CUR_SESSIONCODE)
        lblSessionDesc.Text = G__CUR_SESSIONDESC

        SessionCode = G__CUR_SESSIONCODE
        ' DBH_indx is a shared counter and DBH_CourseCode a shared array. Starting at 1 leaves
        ' element 0 out of the list.
        DBH_indx = 1
        While (DBH_indx < DBH_CourseCode.Length)
            cmbCourseCode.Items.Add(DBH_CourseCode(DBH_indx))
            DBH_indx = DBH_indx + 1
        End While
        ConnectionString.Close()
    End Sub
    ''' <summary>
    ''' KeyPreview is on, so this also sees keys typed into TxtTemp. Esc closes the form and Enter
    ''' is turned into Tab, except in TxtTemp.
    ''' </summary>
    Private Sub frmRollNumberFeeding_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = Keys.Escape Then
            Call ExitPoint()
        ElseIf KeyAscii = Keys.Enter And Not TxtTemp.Focused Then
            SendKeys.Send("{TAB}")
        End If
        ' A key whose code is 0 is swallowed by marking it handled.
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmRollNumberFeeding_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)
        ' Dividing KeyData by &H10000 keeps only the modifier bits, where Shift is 1, Control is 2
        ' and Alt is 4. For Ctrl+S, KeyData is &H20053, so Shift = 2 and the test below passes,
        ' while Ctrl+Shift+S gives 3 and does not save.
        Dim Shift As Short = CShort(e.KeyData \ &H10000)
        If KeyCode = System.Windows.Forms.Keys.S And Shift = 2 Then
            ByteOperation = GC__ADDNEW
            Call SaveData()
        End If
    End Sub

    Private Sub cmbSessionCode_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSessionCode.SelectedValueChanged
        lblSessionDesc.Text = GetSessionDesciption(cmbSessionCode.Text)
        ' The text is converted implicitly to Byte. FillGrid reads the combo text itself rather
        ' than this field.
        SessionCode = cmbSessionCode.Text
        FillGrid()
    End Sub

    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim cmd As OleDb.OleDbCommand
        Dim RecordSet As OleDbDataReader
        Dim ConnectionString As Object = New OleDbConnection
        ConnectionString.ConnectionString = ConString
        ConnectionString.Open()
        cmd = New OleDbCommand("Select Course_Desc From P_Course Where CourseCode=?", ConnectionString)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        txtCourseDescription.Text = Trim(cmd.ExecuteScalar)

        cmd = Nothing
        cmd = New OleDbCommand("Select Part From P_Course_Part Where CourseCode=? Order By Part_Seq_No", ConnectionString)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        RecordSet = cmd.ExecuteReader
        cmbPart.Items.Clear()

        Do While RecordSet.Read
            cmbPart.Items.Add(Trim(RecordSet.GetString(0)))
        Loop
        ConnectionString.Close()
        ' In a semester system, the semester list stays empty until a part is chosen. Otherwise
        ' the list holds only "0".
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
        FillGrid()

    End Sub

    Private Sub cmbPart_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPart.SelectedValueChanged
        ' This local shadows the field of the same name and is copied into it on the next line.
        Dim PartSeqNo As Byte
        PartSeqNo = GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text)
        Me.PartSeqNo = PartSeqNo


        If Trim(IsSemesterSystem(cmbCourseCode.Text)) = "Y" Then
            lblSemester.Enabled = True
            cmbSemester.Enabled = True
            cmbSemester.Items.Clear()
            ' Part n maps to semesters 2n-1 and 2n, with the first one preselected. For example,
            ' part 2 offers 3 and 4 and shows 3.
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
        FillGrid()
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmdShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowList.Click
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display roll number of students.", MsgBoxStyle.Information)
            Exit Sub
        End If
        FillGrid()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch. Rows 0-3 and column 0 are hidden, row 4 holds the headings,
    ''' and students start at row 5. Column 2 holds the registration number that SaveData keys on,
    ''' and column 5 holds the editable roll number.
    ''' </summary>
    Private Sub FillGrid()
        Dim cmd As OleDbCommand
        Dim RecordSet As OleDbDataReader
        Dim i As Integer
        Dim ConnectionString As Object = New OleDbConnection
        Dim sOrderBy As String
        Dim ClsPartSeqNo As Integer
        ConnectionString.ConnectionString = ConString
        ConnectionString.open()
        ClsPartSeqNo = 0
        ' With chkCopy on and a part after the first, roll numbers are looked up for the previous
        ' part. For example, PartSeqNo 3 shows part 2's numbers, which a later save stores under
        ' part 3.
        If chkCopy.Checked = True Then
            If PartSeqNo > 1 Then
                ClsPartSeqNo = -1
            End If
        End If

        Grid.Clear()
        TxtTemp.Text = ""
        ' Starting with one blank data row gives an empty course an editable row. Each student
        ' read adds one more row, and the extra row is removed after the loop.
        Grid.Rows = 6
        Grid.Cols = 6
        Grid.RowHeight(0) = 0
        Grid.RowHeight(1) = 0
        Grid.RowHeight(2) = 0
        Grid.RowHeight(3) = 0

        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 2000
        Grid.ColWidth(2) = 1500
        Grid.ColWidth(3) = 2500
        Grid.ColWidth(4) = 2500
        Grid.ColWidth(5) = 2000
        Grid.TextMatrix(4, 1) = "Enrollment Number"
        Grid.TextMatrix(4, 2) = "Reg. Number"
        Grid.TextMatrix(4, 3) = "Student's Name"
        Grid.TextMatrix(4, 4) = "Father's Name"
        Grid.TextMatrix(4, 5) = "Roll Number"
        ' If the course or part is blank, only the headings and one empty row are shown.
        If Trim(cmbCourseCode.Text) <> "" And Trim(cmbPart.Text) <> "" Then
            If rdbReg.Checked = True Then
                sOrderBy = " Order By P_Student.Registration_No"
            ElseIf rdbEnrollment.Checked = True Then
                sOrderBy = " Order By Enrollment_No"
            Else
                sOrderBy = " Order By StudentName"
            End If
            cmd = New OleDbCommand("Select Enrollment_No,P_Student.Registration_No,StudentName,FatherName,MotherName From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=? And P_Student.CourseCode=? And Part_Seq_No=?" & sOrderBy, ConnectionString)
            cmd.Parameters.Add(New OleDbParameter("@SessionCode", Val(cmbSessionCode.Text)))
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            ' The part number is looked up fresh from the combos here, while the roll-number
            ' lookup below uses the PartSeqNo field.
            cmd.Parameters.Add(New OleDbParameter("@PartSeqNo", GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text)))
            RecordSet = cmd.ExecuteReader()
            i = 5
            Try
                Do While RecordSet.Read()
                    Grid.TextMatrix(i, 1) = RecordSet.GetString(0)
                    Grid.TextMatrix(i, 2) = RecordSet.GetInt64(1)
                    Grid.TextMatrix(i, 3) = RecordSet.GetString(2)
                    Grid.TextMatrix(i, 4) = RecordSet.GetString(3)
                    Grid.TextMatrix(i, 5) = Trim(getRollNoOfStudent(RecordSet.GetInt64(1), PartSeqNo + ClsPartSeqNo, 0))
                    Grid.Rows = Grid.Rows + 1
                    i = i + 1
                Loop
            Catch oErr As Exception
                MsgBox(oErr.Message)
            Finally
                RecordSet.Close()
                ConnectionString.Close()
            End Try
            cmd = Nothing
            RecordSet = Nothing
            ' i still being 5 means no student was read, so the editing box is hidden.
            If i = 5 Then
                TxtTemp.Visible = False
            Else
                TxtTemp.Visible = True
            End If
            If Grid.Rows > Grid.FixedRows + 1 Then
                Grid.Rows = Grid.Rows - 1
            End If
            ' Moving to another cell first makes the move to the first data cell a real change of
            ' cell, so EnterCell fires and TxtTemp is placed over that cell.
            Grid.Row = Grid.FixedRows - 2
            Grid.Col = Grid.FixedCols - 2

            Grid.Row = Grid.FixedRows
            Grid.Col = Grid.FixedCols
        End If

        ConnectionString.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ByteOperation = GC__ADDNEW
        Call SaveData()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Call ExitPoint()
    End Sub

    ''' <summary>
    ''' Writes the grid's roll numbers for the current part, with semester 0. The rows are taken
    ''' from FixedRows to the last row, so the grid must come from FillGrid.
    ''' </summary>
    Private Sub SaveData()
        If Perm.AddNew <> "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to feed roll number of students.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim Cmd As OleDbCommand
        Dim ConnectionString As Object = New OleDbConnection
        Dim i As Integer
        Dim trans As OleDb.OleDbTransaction
        ConnectionString.ConnectionString = ConString
        ConnectionString.Open()
        ' A grid with only its single blank data row and no registration number counts as having
        ' no students.
        If Grid.Rows <= Grid.FixedRows + 1 And Trim(Grid.TextMatrix(Grid.FixedRows, 2)) = "" Then
            MsgBox("There are no any students in selected course.", MsgBoxStyle.Critical)
            ConnectionString.Close()
            Exit Sub
        End If
        ' Nothing is written unless MYQUIT is YES after ShowQuit.
        Call ShowQuit(ByteOperation)
        If MYQUIT = YES Then
            trans = ConnectionString.BeginTransaction()
            Try
                If ByteOperation = GC__ADDNEW Then
                    For i = Grid.FixedRows To Grid.Rows - 1
                        ' Each listed student's existing roll number for this part is deleted
                        ' first. A roll cell left blank therefore clears the stored value rather
                        ' than keeping it.
                        Cmd = New OleDbCommand("Delete From P_RollNumbers Where RegNo=? And PartSeqNo=? And SemesterNo=?", ConnectionString)
                        Cmd.Parameters.Add(New OleDbParameter("@RegNo", Grid.TextMatrix(i, 2)))
                        Cmd.Parameters.Add(New OleDbParameter("@PartSeqNo", PartSeqNo))
                        Cmd.Parameters.Add(New OleDbParameter("@SemesterNo", 0))
                        Cmd.Transaction = trans
                        Cmd.ExecuteNonQuery()
                        Cmd = Nothing
                        ' Inserts happen only for non-blank cells, and the value is trimmed before
                        ' it is written.
                        If Trim(Grid.TextMatrix(i, 5)) <> "" Then
                            Cmd = New OleDbCommand("Insert Into P_RollNumbers (RegNo,PartSeqNo,SemesterNo,RollNumber) Values(?,?,?,?)", ConnectionString)
                            Cmd.Parameters.Add(New OleDbParameter("@RegNo", Grid.TextMatrix(i, 2)))
                            Cmd.Parameters.Add(New OleDbParameter("@PartSeqNo", PartSeqNo))
                            Cmd.Parameters.Add(New OleDbParameter("@SemesterNo", 0))
                            Cmd.Parameters.Add(New OleDbParameter("@RollNumber", Trim(Grid.TextMatrix(i, 5))))
                            Cmd.Transaction = trans
                            Cmd.ExecuteNonQuery()
                            Cmd = Nothing
                        End If
                    Next
                End If
                trans.Commit()
                ConnectionString.Close()
            Catch oErr As Exception
                MsgBox(oErr.Message)
                ' i is the row being processed when the error happened, so the message names that
                ' student. The rollback undoes every earlier row as well.
                MsgBox("Database Updation Error For Registration No: " & Trim(Grid.TextMatrix(i, 2)) & ". Transaction Not Saved.", MsgBoxStyle.Critical)
                trans.Rollback()
                ConnectionString.Close()
            End Try
        Else
            ConnectionString.Close()
        End If
    End Sub

    Private Sub MoveUp()
        With Grid
            If .Row > .FixedRows Then
                .Row = .Row - 1
            End If
        End With
    End Sub

    Private Sub MoveDown()
        With Grid
            If .Row < .Rows - 1 Then
                .Row = .Row + 1
                ' With chkCarry on, moving down into an empty roll-number cell copies the value
                ' from the row above. The Row change has already fired EnterCell, which loaded the
                ' empty text, so setting TxtTemp here passes the copied value to the new cell
                ' through TextChanged.
                If chkCarry.Checked = True And .Row > .FixedRows And .Col = 5 And Trim(.TextMatrix(.Row, .Col)) = "" Then
                    TxtTemp.Text = Trim(.TextMatrix(.Row - 1, .Col))
                End If
            End If
        End With
    End Sub

    Private Sub MoveLeft()
        With Grid
            If .Col > .FixedCols Then
                .Col = .Col - 1
            End If
        End With
    End Sub

    Private Sub MoveRight()
        With Grid
            If .Col < .Cols - 1 Then
                .Col = .Col + 1
            End If
        End With
    End Sub

    Private Sub SetText()
        With TxtTemp
            ' The grid reports cell positions in twips, and dividing by 15 converts them to
            ' pixels, assuming 15 twips per pixel, so the box sits exactly over the current cell.
            .Top = Grid.Top + Grid.CellTop / 15
            .Left = Grid.Left + Grid.CellLeft / 15
            .Width = Grid.CellWidth / 15
            .Height = Grid.CellHeight / 15
            .BringToFront()
        End With
    End Sub

    Private Sub Grid_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid.EnterCell
        Call SetText()

        TxtTemp.TextAlign = HorizontalAlignment.Left
        TxtTemp.Text = Grid.TextMatrix(Grid.Row, Grid.Col)
    End Sub

    Private Sub TxtTemp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTemp.TextChanged
        ' Every keystroke is copied into the current cell, so the grid always holds what SaveData
        ' will write.
        Grid.TextMatrix(Grid.Row, Grid.Col) = TxtTemp.Text
    End Sub

    Private Sub TxtTemp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTemp.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = Keys.Escape Then
            ' Esc has already reached the form's KeyPress handler through KeyPreview, which closes
            ' the form.
            Exit Sub
        End If
        e.KeyChar = CChar(Chr(KeyAscii))
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtTemp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTemp.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)
        Dim Shift As Short = CShort(e.KeyData \ &H10000)

        ' Enter is not turned into Tab while TxtTemp has focus, so Return acts like the Down arrow
        ' and moves to the next row in the same column.
        If KeyCode = System.Windows.Forms.Keys.Return Then
            MoveDown()
        ElseIf KeyCode = System.Windows.Forms.Keys.Left Then
            MoveLeft()
        ElseIf KeyCode = System.Windows.Forms.Keys.Up Then
            MoveUp()
        ElseIf KeyCode = System.Windows.Forms.Keys.Right Then
            MoveRight()
        ElseIf KeyCode = System.Windows.Forms.Keys.Down Then
            MoveDown()
        End If
    End Sub

End Class
