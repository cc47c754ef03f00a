''' <summary>
''' Form for adding, modifying and deleting an examination in the current session, made of exam
''' name, exam type, course and part, together with its subject rows. Whenever exam name, course or
''' part changes, CheckExist looks up an existing exam id for that combination and switches
''' ByteOperation between add and modify, loading the stored exam type and subjects into the grid.
''' Subject rows are edited in the grid only. SaveData writes the whole exam in one transaction by
''' deleting the exam and its subject rows, then inserting them again. ExamSeqId and PartSeqNo are
''' shared state that the handlers set before lookups and saves, so the part must be chosen before
''' the id lookup can match a stored exam.
''' </summary>
Public Class frmExams
    ''' <summary>
    ''' Compared against GC__ADDNEW, GC__MODIFY and GC__DELETE. CheckExist sets it from the lookup
    ''' result, and the delete paths set it to delete only for one SaveData call before putting it
    ''' back to modify.
    ''' </summary>
    Public ByteOperation As Byte   'Byte Operation 1  -  save 2  -  update 3  -   delete
    ''' <summary>
    ''' SaveData checks its AddNew, Modify and Delete flags against "Y" for the current mode before
    ''' any database work.
    ''' </summary>
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(915)
    ''' <summary>
    ''' Zero means no stored exam matches the current selection. FillGrid and both save branches use
    ''' whatever id this holds.
    ''' </summary>
    Dim ExamSeqId As Int64
    ''' <summary>
    ''' Reset to 0 when the course changes, because a part number belongs to one course. It is set
    ''' from GetPartSeqNo when a part is picked.
    ''' </summary>
    Dim PartSeqNo As Byte


    Private Sub frmExams_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Cn As Object = New OleDb.OleDbConnection()
        Dim Cmd As OleDb.OleDbCommand
        Dim Dr As OleDb.OleDbDataReader

        Cn.ConnectionString = ConString
        Cn.Open()
        Me.MdiParent = MDIParent1
        ' Cleared before FillGrid runs at the end of Load, so the grid shows the subjects for id 0
        ' rather than any earlier exam.
        PartSeqNo = 0
        ExamSeqId = 0


        Cmd = New OleDb.OleDbCommand("Select Distinct ExamName From P_Exams Where SessionCode=?", Cn)
        Cmd.Parameters.Add(New OleDb.OleDbParameter("@SessionCode", G__CUR_SESSIONCODE))
        Dr = Cmd.ExecuteReader
        While Dr.Read = True
            cmbExamName.Items.Add(Trim(Dr.GetString(0)))
        End While
        Dr.Close()
        Cmd = Nothing
        Dr = Nothing

        If ByteOperation = GC__ADDNEW Then
            lblHeading.Text = "Add New Examination In " & Trim(G__CUR_SESSIONDESC)
        End If

        cmbExamType.Text = "University"

        ' The first reader was closed above, before this second query runs on the same connection.
        Cmd = New OleDb.OleDbCommand("Select CourseCode From P_Course Where Active='Y'", Cn)
        Dr = Cmd.ExecuteReader
        While Dr.Read = True
            cmbCourseCode.Items.Add(Trim(Dr.GetString(0)))
        End While
        Cmd = Nothing
        Dr = Nothing

        Cn.Close()

        FillGrid()
    End Sub

    Private Sub frmExams_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))
        ' Escape closes the form. Enter acts as Tab to move to the next control, except on
        ' cmbPart, where Enter is left to the combo.
        If keyascii = Keys.Escape Then
            ExitPoint()
        ElseIf keyascii = Keys.Enter And Me.ActiveControl.Name <> cmbPart.Name Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(keyascii)
        If keyascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmExams_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim keycode As Short = CShort(e.KeyCode)
        ' Integer division by &H10000 keeps only the modifier bits: Shift 1, Ctrl 2, Alt 4. For
        ' Ctrl+S, KeyData is &H20000 + 83, giving 2. Ctrl+Shift+S gives 3 and is ignored, so only
        ' Ctrl alone triggers these shortcuts.
        Dim shift As Short = CShort(e.KeyData \ &H10000)
        If keycode = System.Windows.Forms.Keys.S And shift = 2 Then
            SaveData()
        ElseIf keycode = System.Windows.Forms.Keys.D And shift = 2 Then
            ' Delete is only attempted for an exam that already exists, matching the disabled
            ' delete button in add mode.
            If ByteOperation <> GC__ADDNEW Then
                ByteOperation = GC__DELETE
                SaveData()
                ' SaveData can return in delete mode, for example when permission is denied.
                ' Reverting here keeps a later Ctrl+S from deleting the record.
                If ByteOperation = GC__DELETE Then ByteOperation = GC__MODIFY
            End If
        End If
    End Sub

    Private Sub cmbExamName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbExamName.LostFocus
        ' Checked both on focus loss and on selection, so a typed name and a picked name both
        ' trigger the lookup.
        CheckExist()
    End Sub

    Private Sub cmbExamName_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbExamName.SelectedValueChanged
        CheckExist()
    End Sub

    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim Cn As Object = New OleDb.OleDbConnection()
        Dim Cmd As OleDb.OleDbCommand
        Dim Dr As OleDb.OleDbDataReader

        Cn.ConnectionString = ConString
        Cn.Open()

        Cmd = New OleDb.OleDbCommand("Select Course_Desc From P_Course Where CourseCode=?", Cn)
        Cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        ' Fills the description with the first column of the first row returned for the code.
        txtCourseName.Text = Trim(Cmd.ExecuteScalar)
        Cmd = Nothing

        Cmd = New OleDb.OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", Cn)
        Cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        Dr = Cmd.ExecuteReader
        ' Part choices are rebuilt for the new course, so parts from the previous course cannot be
        ' picked.
        cmbPart.Items.Clear()
        While Dr.Read = True
            cmbPart.Items.Add(Trim(Dr.GetString(0)))
        End While
        Cmd = Nothing
        Dr = Nothing

        Cn.Close()

        PartSeqNo = 0
        CheckExist()
        ' Refreshes the grid for whatever id CheckExist found. This also covers the not-found
        ' case, where PrintData is not called and the grid must show the id-0 rows.
        FillGrid()
    End Sub

    Private Sub cmbPart_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPart.SelectedValueChanged
        Dim Cn As Object = New OleDb.OleDbConnection()
        Dim Cmd As OleDb.OleDbCommand
        Dim Dr As OleDb.OleDbDataReader

        Cn.ConnectionString = ConString
        Cn.Open()

        ' Must run before CheckExist below, because the exam lookup is keyed on PartSeqNo.
        PartSeqNo = GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text)

        Cmd = New OleDb.OleDbCommand("Select SubjectCode From P_Course_Subject Where IsActive='Y' And CourseCode=? And Part_Seq_No=?", Cn)
        Cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        Cmd.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
        Dr = Cmd.ExecuteReader
        cmbSubjectCode.Items.Clear()
        While Dr.Read = True
            cmbSubjectCode.Items.Add(Trim(Dr.GetString(0)))
        End While
        Cmd = Nothing
        Dr = Nothing

        Cn.Close()

        CheckExist()
    End Sub

    Private Sub CheckExist()
        ' The lookup key is current session, exam name, course and part number. A nonzero id means
        ' the combination is already stored. Save stays enabled in both branches, and delete is
        ' enabled only for a stored exam.
        ExamSeqId = GetExamSeqID(G__CUR_SESSIONCODE, cmbExamName.Text, cmbCourseCode.Text, PartSeqNo)
        If ExamSeqId <> 0 Then
            ByteOperation = GC__MODIFY
            lblHeading.Text = "Modify Examination In " & Trim(G__CUR_SESSIONDESC)
            cmdSave.Enabled = True
            cmdDel.Enabled = True
            PrintData()
        Else
            ByteOperation = GC__ADDNEW
            lblHeading.Text = "Add New Examination In " & Trim(G__CUR_SESSIONDESC)
            cmdSave.Enabled = True
            cmdDel.Enabled = False
        End If
    End Sub

    Private Sub cmbSubjectCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSubjectCode.SelectedValueChanged
        ' Uses the current course and PartSeqNo, so a code is resolved within the selected part.
        txtSubDescription.Text = GetSubjectDescToCode(cmbCourseCode.Text, PartSeqNo, cmbSubjectCode.Text)
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub FillGrid()
        Dim Cn As Object = New OleDb.OleDbConnection()
        Dim Cmd As OleDb.OleDbCommand
        Dim Dr As OleDb.OleDbDataReader

        Dim x As Integer

        Cn.ConnectionString = ConString
        Cn.open()

        Cmd = New OleDb.OleDbCommand("Select SubjectCode,MaxMarks,PassingMarks,ExamDate From P_ExamSubjects Where ExamSeqID=?", Cn)
        Cmd.Parameters.Add(New OleDb.OleDbParameter("@ExamSeqID", ExamSeqId))
        Dr = Cmd.ExecuteReader

        x = 1

        ' Columns 0 to 4 get width 0 and stay hidden. Subject code, max marks, passing marks and
        ' date sit in columns 5 to 8, the same indexes that cmdAddSubject, cmdDelSubject and
        ' SaveData read.
        Grid.Clear()
        Grid.FormatString = "|||||<Subject Code|<Max. Marks|<Passing Marks|<Exam. Date"
        ' Starts with the header row plus one empty row for the first record.
        Grid.Rows = 2
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 0
        Grid.ColWidth(5) = 3000
        Grid.ColWidth(6) = 2000
        Grid.ColWidth(7) = 2000
        Grid.ColWidth(8) = 2000

        ' Each record fills row x and then adds a row, so there is always one spare row ahead.
        ' With 3 records, Rows goes from 2 to 5, and the decrement below leaves 4: the header plus
        ' 3.
        While Dr.Read = True
            Grid.Col = 5
            Grid.Row = x
            Grid.Text = Dr.GetString(0)
            Grid.Col = 6
            Grid.Row = x
            Grid.Text = Dr.GetDouble(1)
            Grid.Col = 7
            Grid.Row = x
            Grid.Text = Dr.GetDouble(2)
            Grid.Col = 8
            Grid.Row = x
            Grid.Text = Format(Dr.GetDateTime(3), "dd-MMM-yyyy")
            Grid.Rows = Grid.Rows + 1
            x = x + 1
        End While
        ' Drops the spare row. With no records Rows becomes 1, only the header, and no row is
        ' selected.
        Grid.Rows = Grid.Rows - 1
        If Grid.Rows > 1 Then
            Grid.Row = 1
            Grid.Col = 0
            Grid.ColSel = Grid.Cols - 1
        End If
        Cn.Close()
    End Sub

    Private Sub cmdAddSubject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddSubject.Click
        Dim x As Integer

        ' Updates the row whose trimmed subject code matches, or appends one. These changes reach
        ' the database only through SaveData.
        For x = 1 To Grid.Rows - 1
            If Trim(Grid.TextMatrix(x, 5)) = Trim(cmbSubjectCode.Text) Then
                Grid.TextMatrix(x, 5) = cmbSubjectCode.Text
                Grid.TextMatrix(x, 6) = txtMaxMarks.Text
                Grid.TextMatrix(x, 7) = txtPassMarks.Text
                Grid.TextMatrix(x, 8) = dtExamDate.Text
                Exit For
            End If
        Next
        ' When the loop ends without Exit For, x equals the old Rows value, the index of the row
        ' about to be added. With a header and 2 subjects (Rows 3) and no match, x ends at 3, Rows
        ' becomes 4, and row 3 is filled. With only the header, x is 1 and row 1 is added.
        If x = Grid.Rows Then
            Grid.Rows = Grid.Rows + 1
            Grid.TextMatrix(x, 5) = cmbSubjectCode.Text
            Grid.TextMatrix(x, 6) = txtMaxMarks.Text
            Grid.TextMatrix(x, 7) = txtPassMarks.Text
            Grid.TextMatrix(x, 8) = dtExamDate.Text
        End If
    End Sub

    Private Sub cmdDelSubject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelSubject.Click
        Dim x As Integer
        ' Removes only the first row whose trimmed code matches. The database changes only when
        ' SaveData rewrites all rows.
        For x = 1 To Grid.Rows - 1
            If Trim(Grid.TextMatrix(x, 5)) = Trim(cmbSubjectCode.Text) Then
                Grid.RemoveItem(x)
                Exit For
            End If
        Next
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    Private Sub cmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDel.Click
        ' Same pattern as Ctrl+D. The button is disabled in add mode by CheckExist.
        ByteOperation = GC__DELETE
        SaveData()
        If ByteOperation = GC__DELETE Then ByteOperation = GC__MODIFY
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub

    Private Sub SaveData()
        ' Permission is checked for the current mode before the connection opens, so a denial
        ' leaves ByteOperation unchanged for the caller to restore.
        If Perm.AddNew <> "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new exam. details.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Perm.Modify <> "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify exam. details.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Perm.Delete <> "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete exam. details.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim Cn As Object = New OleDb.OleDbConnection()
        Dim Cmd As OleDb.OleDbCommand
        Dim x As Integer
        Dim Tr As OleDb.OleDbTransaction

        Cn.ConnectionString = ConString
        Cn.Open()

        ' The connection is already open, so each validation exit closes it before returning.
        If Trim(cmbExamName.Text) = "" Then
            MsgBox("Exam. Name Should Not Be Blank", MsgBoxStyle.Critical)
            cmbExamName.Focus()
            Cn.Close()
            Exit Sub
        End If

        If Trim(cmbExamType.Text) = "" Then
            MsgBox("Exam. Type Should Not be Blank", MsgBoxStyle.Critical)
            cmbExamType.Focus()
            Cn.Close()
            Exit Sub
        End If

        If Trim(cmbCourseCode.Text) = "" Then
            MsgBox("Course Code Should Not be Blank", MsgBoxStyle.Critical)
            cmbCourseCode.Focus()
            Cn.Close()
            Exit Sub
        End If

        If Trim(cmbPart.Text) = "" Then
            MsgBox("Course Part Should Not be Blank", MsgBoxStyle.Critical)
            cmbPart.Focus()
            Cn.Close()
            Exit Sub
        End If

        'Checking Transactions in Marks Entry if user wants to delete existing record
        If ByteOperation = GC__DELETE Then
            ' An exam that has rows in P_ExamMarks cannot be deleted. The mode drops back to
            ' modify so the next save updates the record instead.
            If IsExistStrValue("P_ExamMarks", "ExamSeqID", ExamSeqId) = True Then
                MsgBox("Deletion Ristricted...! There are some transactions in Marks Entry.", MsgBoxStyle.Critical)
                Cn.Close()
                ByteOperation = GC__MODIFY
                Exit Sub
            End If
        End If

        ' ShowQuit sets MYQUIT from the user's confirmation. Only YES writes anything.
        ShowQuit(ByteOperation)
        If MYQUIT = YES Then

            Tr = Cn.BeginTransaction
            Try
                If ByteOperation = GC__ADDNEW Then       'For adding new record
                    ' The new id is the table maximum plus one, read inside the transaction. The
                    ' TABLOCKX and HOLDLOCK hints keep an exclusive table lock until commit, so
                    ' concurrent adds wait. On an empty table Max is NULL, its text is "", and the
                    ' id becomes 1. A maximum of 41 gives 42.
                    Cmd = New OleDb.OleDbCommand("Select Max(ExamSeqID) From P_Exams WITH(TABLOCKX,HOLDLOCK) ", Cn)
                    Cmd.Transaction = Tr
                    If Cmd.ExecuteScalar.ToString = "" Then
                        ExamSeqId = 0
                    Else
                        ExamSeqId = Cmd.ExecuteScalar
                    End If
                    ExamSeqId = ExamSeqId + 1
                    Cmd = Nothing
                End If

                ' In add mode these deletes match nothing for the fresh id. In modify mode they
                ' clear the old exam and subject rows, so the grid becomes the full set of
                ' subjects.
                If ByteOperation = GC__ADDNEW Or ByteOperation = GC__MODIFY Then         'Deleting Previous Data (if it exists) in both new addition and updation mode

                    Cmd = New OleDb.OleDbCommand("Delete From P_Exams Where ExamSeqID=?", Cn)
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@ExamSeqID", ExamSeqId))
                    Cmd.Transaction = Tr
                    Cmd.ExecuteNonQuery()

                    Cmd = New OleDb.OleDbCommand("Delete From P_ExamSubjects Where ExamSeqID=?", Cn)
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@ExamSeqID", ExamSeqId))
                    Cmd.Transaction = Tr
                    Cmd.ExecuteNonQuery()

                    'every record is saved from this function, no matter whether it is addition or modification
                    'Depending on operation
                    Cmd = New OleDb.OleDbCommand("Insert Into P_Exams (ExamSeqID,SessionCode,ExamName,ExamType,CourseCode,Part_Seq_No) Values(?,?,?,?,?,?)", Cn)

                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@ExamSeqID", ExamSeqId))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@SessionCode", G__CUR_SESSIONCODE))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@ExamName", cmbExamName.Text))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@ExamType", cmbExamType.Text))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
                    Cmd.Transaction = Tr
                    Cmd.ExecuteNonQuery()

                    For x = 1 To Grid.Rows - 1
                        ' Rows with a blank subject code are skipped. Blank marks are stored as 0.
                        If Trim(Grid.TextMatrix(x, 5)) <> "" Then
                            Cmd = New OleDb.OleDbCommand("Insert Into P_ExamSubjects (ExamSeqID,SubjectCode,MaxMarks,PassingMarks,ExamDate) Values(?,?,?,?,?)", Cn)

                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@ExamSeqID", ExamSeqId))
                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@SubjectCode", Trim(Grid.TextMatrix(x, 5))))
                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@MaxMarks", IIf(Trim(Grid.TextMatrix(x, 6)) = "", 0, Trim(Grid.TextMatrix(x, 6)))))
                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@PassingMarks", IIf(Trim(Grid.TextMatrix(x, 7)) = "", 0, Trim(Grid.TextMatrix(x, 7)))))
                            ' The date goes in as grid text, either dd-MMM-yyyy from FillGrid or
                            ' dtExamDate.Text from cmdAddSubject, and the provider converts it.
                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@ExamDate", Trim(Grid.TextMatrix(x, 8))))
                            Cmd.Transaction = Tr
                            Cmd.ExecuteNonQuery()
                        End If
                    Next
                ElseIf ByteOperation = GC__DELETE Then   'Executing If user wants to delete existing record
                    Cmd = New OleDb.OleDbCommand("Delete From P_Exams Where ExamSeqID=?", Cn)
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@ExamSeqID", ExamSeqId))
                    Cmd.Transaction = Tr
                    Cmd.ExecuteNonQuery()

                    Cmd = New OleDb.OleDbCommand("Delete From P_ExamSubjects Where ExamSeqID=?", Cn)
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@ExamSeqID", ExamSeqId))
                    Cmd.Transaction = Tr
                    Cmd.ExecuteNonQuery()
                End If
                Tr.Commit()

                Cn.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                ' Rolls back every delete and insert made above, so a failure leaves the stored
                ' exam as it was.
                Tr.Rollback()
                Cn.Close()
            End Try
            ' Runs after both a commit and a rollback. The form is closed and
            ' ShowExamsForm(GC__ADDNEW) is called either way.
            Me.Close()
            ShowExamsForm(GC__ADDNEW)
        ElseIf ByteOperation = GC__DELETE Then
            ' A cancelled delete returns the form to modify mode. A cancelled add or modify keeps
            ' its mode.
            ByteOperation = GC__MODIFY
        End If
    End Sub

    Private Sub PrintData()
        Dim Cn As Object = New OleDb.OleDbConnection()
        Dim Cmd As OleDb.OleDbCommand
        Dim Dr As OleDb.OleDbDataReader

        Cn.ConnectionString = ConString
        Cn.Open()

        ' When reached from CheckExist, the mode is already GC__MODIFY. Only exam type needs
        ' loading, since name, course and part on the form are the lookup key.
        If ByteOperation <> GC__ADDNEW Then

            Cmd = New OleDb.OleDbCommand("Select ExamType From P_Exams Where ExamSeqID=?", Cn)
            Cmd.Parameters.Add(New OleDb.OleDbParameter("@ExamSeqID", ExamSeqId))
            Dr = Cmd.ExecuteReader
            If Dr.Read = True Then
                cmbExamType.Text = Trim(Dr.GetString(0))
            End If

        End If

        Cn.Close()
        ' Loads the subject rows stored for ExamSeqId.
        FillGrid()

    End Sub


End Class
