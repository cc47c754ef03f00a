' Maintains the exam papers recorded for one subject of a course, part and semester in
' P_Papers_Subject. Choosing a course fills its parts, choosing a part fixes PartSeqNo and the
' semester choices, and choosing a semester fills the subject codes; each step refreshes the grid
' for the current selection. Entering an existing paper number, or pressing 1 on a grid row, loads
' that paper in modify mode, while a new number switches to add mode. SaveData checks permissions
' and blank fields, asks for confirmation through ShowQuit, then inserts, updates or deletes
' inside a transaction. ByteOperation and PartSeqNo are form-level state read by every query and
' by the save, and each routine opens and closes its own connection.
Imports System.Data.OleDb

Public Class frmPapersSubject
    ''' <summary>
    ''' Set by the caller before the form loads, then switched by the paper number lookup, the grid
    ''' key and Ctrl+D; SaveData reads it to choose the statement and puts it back to add mode after
    ''' a confirmed save.
    ''' </summary>
    Public ByteOperation As Byte           '=1 for Add, =2 for Update, =3 for Delete
    ''' <summary>
    ''' Zero after a course change until a part is chosen; it is sent as the Part_Seq_No filter in
    ''' every paper and subject query, so a stale value selects another part's rows.
    ''' </summary>
    Dim PartSeqNo As Byte
    ''' <summary>
    ''' SaveData and PrintData compare its AddNew, Modify, Delete and Display flags with "Y" before
    ''' they touch the database.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(410)

    Private Sub frmPapersSubject_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim DbCon As Object = New OleDbConnection
        Dim DbCmd As OleDbCommand
        Dim DbRead As OleDbDataReader

        DbCon.ConnectionString = ConString
        DbCon.open()
        Me.MdiParent = My.Forms.MDIParent1
        ' Lists active courses together with any course whose code begins with "##".
        DbCmd = New OleDbCommand("Select CourseCode From P_Course Where Active='Y' or left(CourseCode,2)='##'", DbCon)
        DbRead = DbCmd.ExecuteReader

        While DbRead.Read
            cmbCourseCode.Items.Add(DbRead.GetString(0))
        End While


        ' Only add mode sets the heading here; modify mode gets its heading later in PrintData.
        If ByteOperation = GC__ADDNEW Then
            lblHeading.Text = "Add New Papers In Subject"
        End If

        'Add column heading and set width
        FillGrid()
        DbCon.Close()
    End Sub

    Private Sub frmPapersSubject_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Escape closes the form and Enter is turned into Tab, so Enter moves focus to the next
        ' control.
        If KeyAscii = Keys.Escape Then
            ExitPoint()
        ElseIf KeyAscii = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmPapersSubject_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)
        ' KeyData keeps the modifier keys above bit 16, so the division gives Shift as 1, Ctrl as
        ' 2 and Alt as 4; for Ctrl+S the modifier part is &H20000, which gives 2, while
        ' Ctrl+Shift+S gives 3 and is ignored.
        Dim Shift As Short = CShort(e.KeyData \ &H10000)

        If KeyCode = Keys.Down Then
            Grid.Col = 0
            Grid.Focus()
        End If

        ' Ctrl+S saves and Ctrl+D deletes.
        If KeyCode = Keys.S And Shift = 2 Then 'save
            SaveData()
        ElseIf KeyCode = Keys.D And Shift = 2 Then
            ' Delete is refused in add mode because no saved paper is loaded; SaveData returns the
            ' mode to modify if the delete is denied or not confirmed.
            If ByteOperation <> GC__ADDNEW Then
                ByteOperation = GC__DELETE 'Delete
                SaveData()
            End If
        End If
    End Sub

    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim DbCon As Object = New OleDbConnection
        Dim DbCmd As OleDbCommand
        Dim DbRead As OleDbDataReader

        DbCon.ConnectionString = ConString
        DbCon.open()

        DbCmd = New OleDbCommand("Select Course_Desc From P_Course Where CourseCode=?", DbCon)
        DbCmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        ' If the course has no row, ExecuteScalar gives Nothing and Trim turns it into an empty
        ' string, so the description is cleared.
        txtCourseDescription.Text = Trim(CType(DbCmd.ExecuteScalar, String))

        DbCmd = Nothing
        DbCmd = New OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", DbCon)
        DbCmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        DbRead = DbCmd.ExecuteReader

        cmbPart.Items.Clear()
        ' The parts list is rebuilt, so the old part number must not keep filtering queries until
        ' a new part is picked.
        PartSeqNo = 0

        While DbRead.Read
            cmbPart.Items.Add(Trim(DbRead.GetString(0)))
        End While

        DbCmd = Nothing
        DbRead = Nothing
        DbCon.Close()

        ' In a semester system the list stays empty until a part is chosen, because the semesters
        ' come from the part number; otherwise the semester is fixed at "0".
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

    Private Sub cmbPart_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPart.SelectedValueChanged
        ' GetPartSeqNo turns the part name into the number that the paper and subject tables
        ' store.
        PartSeqNo = GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text)

        If Trim(IsSemesterSystem(cmbCourseCode.Text)) = "Y" Then
            lblSemester.Enabled = True
            cmbSemester.Enabled = True

            cmbSemester.Items.Clear()
            ' Each part covers two semesters: part 2 offers semesters 3 and 4 and starts on 3, and
            ' part 1 offers 1 and 2.
            cmbSemester.Items.Add((PartSeqNo * 2) - 1)
            cmbSemester.Items.Add(PartSeqNo * 2)

            cmbSemester.Text = (PartSeqNo * 2) - 1
        Else
            lblSemester.Enabled = False
            cmbSemester.Enabled = False
            cmbSemester.Items.Clear()
            ' A course without semesters stores its subjects and papers under semester "0", which
            ' keeps the SemesterNo filter consistent.
            cmbSemester.Items.Add("0")
            cmbSemester.Text = "0"
        End If

        FillSubjects()
        FillGrid()
    End Sub

    Private Sub cmbSemester_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSemester.SelectedValueChanged
        FillSubjects()
        FillGrid()
    End Sub

    ''' <summary>
    ''' Reloads the subject codes for the current course, PartSeqNo and semester, so it must run
    ''' after both PartSeqNo and the semester text are set.
    ''' </summary>
    Private Sub FillSubjects()
        Dim DbCon As Object = New OleDbConnection
        Dim DbCmd As OleDbCommand
        Dim DbRead As OleDbDataReader

        DbCon.ConnectionString = ConString
        DbCon.open()

        DbCmd = New OleDbCommand("Select SubjectCode From P_Course_Subject Where CourseCode=? And Part_Seq_No=? And SemesterNo=?", DbCon)
        DbCmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        DbCmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
        DbCmd.Parameters.Add(New OleDbParameter("@SemesterNo", Trim(cmbSemester.Text)))
        DbRead = DbCmd.ExecuteReader

        cmbSubjectCode.Items.Clear()
        While DbRead.Read
            cmbSubjectCode.Items.Add(DbRead.GetString(0))
        End While

        DbCmd = Nothing
        DbRead = Nothing
        DbCon.Close()
    End Sub

    Private Sub cmbSubjectCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSubjectCode.SelectedValueChanged
        Dim DbCon As Object = New OleDbConnection
        Dim DbCmd As OleDbCommand

        DbCon.ConnectionString = ConString
        DbCon.open()

        DbCmd = New OleDbCommand("Select SubjectName From P_Course_Subject Where CourseCode=? And Part_Seq_No=? And SemesterNo=? And SubjectCode=?", DbCon)
        DbCmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        DbCmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
        DbCmd.Parameters.Add(New OleDbParameter("@SemesterNo", Trim(cmbSemester.Text)))
        DbCmd.Parameters.Add(New OleDbParameter("@SubjectCode", Trim(cmbSubjectCode.Text)))
        ' Fills the subject name from the row matching all four keys; when no row matches, Trim
        ' leaves it empty.
        txtSubjectName.Text = Trim(CType(DbCmd.ExecuteScalar, String))

        DbCmd = Nothing
        DbCon.Close()

        FillGrid()
    End Sub

    Private Sub txtPaperNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPaperNo.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' After GetDigit, a KeyAscii of 0 marks the key as handled so the box never shows it; the
        ' four marks boxes below follow the same pattern.
        GetDigit(txtPaperNo.Text, KeyAscii, CommonLibrary.Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)

        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtPaperNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPaperNo.LostFocus
        Dim DbCon As Object = New OleDbConnection
        Dim DbCmd As OleDbCommand
        Dim DbRead As OleDbDataReader

        DbCon.ConnectionString = ConString
        DbCon.open()

        ' A blank paper number does nothing. A number that already exists for this subject
        ' switches to modify mode and loads the paper. A new number switches to add mode.
        If Trim(txtPaperNo.Text) <> "" Then
            DbCmd = New OleDbCommand("Select PaperNo From P_Papers_Subject Where CourseCode=? And Part_Seq_No=? And SemesterNo=? And SubjectCode=? And PaperNo=?", DbCon)
            DbCmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            DbCmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
            DbCmd.Parameters.Add(New OleDbParameter("@SemesterNo", Trim(cmbSemester.Text)))
            DbCmd.Parameters.Add(New OleDbParameter("@SubjectCode", Trim(cmbSubjectCode.Text)))
            DbCmd.Parameters.Add(New OleDbParameter("@PaperNo", Trim(txtPaperNo.Text)))
            DbRead = DbCmd.ExecuteReader

            If DbRead.Read = True Then
                ByteOperation = GC__MODIFY 'Modify
                ' PrintData takes a Byte, so the typed paper number must be between 0 and 255 for
                ' this conversion to succeed.
                PrintData(CType(txtPaperNo.Text, Byte))
            Else
                ' Only the mode and heading change here; the name and marks boxes keep whatever
                ' they held, and those values become the new paper when saved.
                ByteOperation = GC__ADDNEW 'Add
                lblHeading.Text = "Add New Papers In Subject"
            End If
        End If

        DbCmd = Nothing
        DbRead = Nothing
        DbCon.Close()
    End Sub

    Private Sub Grid_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid.KeyPressEvent
        Dim KeyAscii As Short = e.keyAscii
        ' Keys.D1 equals the character code of "1". Row 0 is the header, so only data rows load a
        ' paper, taken from column 3, which holds the paper number.
        If KeyAscii = Keys.D1 And Grid.Row > 0 Then  '1 Modify
            ByteOperation = GC__MODIFY
            PrintData(CType(Grid.TextMatrix(Grid.Row, 3), Byte))
            txtPaperName.Focus()
        End If
    End Sub

    Private Sub txtMaxMarksExt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMaxMarksExt.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtMaxMarksExt.Text, KeyAscii, CommonLibrary.Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtMaxMarksInt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMaxMarksInt.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtMaxMarksInt.Text, KeyAscii, CommonLibrary.Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtPassMarksExt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassMarksExt.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtPassMarksExt.Text, KeyAscii, CommonLibrary.Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtPassMarksInt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassMarksInt.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtPassMarksInt.Text, KeyAscii, CommonLibrary.Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the papers of the selected course, part, semester and subject,
    ''' ordered by paper number, and selects the first row when there is one.
    ''' </summary>
    Private Sub FillGrid()
        Dim DbCon As Object = New OleDbConnection
        Dim DbCmd As OleDbCommand
        Dim DbRead As OleDbDataReader
        Dim row As Integer

        DbCon.ConnectionString = ConString
        DbCon.open()

        DbCmd = New OleDbCommand("Select PaperNo,PaperName,Max_Marks_Ext,Pass_Marks_Ext,Max_Marks_Int,Pass_Marks_Int From P_Papers_Subject Where CourseCode=? And Part_Seq_No=? And SemesterNo=? And SubjectCode=? Order by PaperNo", DbCon)
        DbCmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        DbCmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
        DbCmd.Parameters.Add(New OleDbParameter("@SemesterNo", cmbSemester.Text))
        DbCmd.Parameters.Add(New OleDbParameter("@SubjectCode", cmbSubjectCode.Text))
        DbRead = DbCmd.ExecuteReader

        row = 1
        Grid.Clear()
        ' Columns 0 to 2 get width 0, so they stay hidden; the six paper fields fill columns 3 to
        ' 8 in the order of the select list.
        Grid.FormatString = "|||<Paper No.|<Paper Name|Max. Marks(Ext.)|Passing Marks(Ext.)|Max. Marks(Int.)|Passing Marks(Int.)"
        ' Two rows are the header and one blank row; each record fills the last row and adds
        ' another, and the extra row is removed after the loop, so three papers give 5 rows, then
        ' 4.
        Grid.Rows = 2

        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 700
        Grid.ColWidth(4) = 3700
        Grid.ColWidth(5) = 1200
        Grid.ColWidth(6) = 1200
        Grid.ColWidth(7) = 1200
        Grid.ColWidth(8) = 1200

        Grid.RowHeight(0) = 600

        While DbRead.Read
            'Insert SNO
            Grid.Col = 3
            Grid.Row = row
            ' These reads need PaperNo stored as a byte and the four marks as 16-bit integers; any
            ' other column type makes the typed getter throw.
            Grid.Text = CStr(DbRead.GetByte(0))
            Grid.Col = 4
            Grid.Row = row
            Grid.Text = DbRead.GetString(1)
            Grid.Col = 5
            Grid.Row = row
            Grid.Text = CStr(DbRead.GetInt16(2))
            Grid.Col = 6
            Grid.Row = row
            Grid.Text = CStr(DbRead.GetInt16(3))
            Grid.Col = 7
            Grid.Row = row
            Grid.Text = CStr(DbRead.GetInt16(4))
            Grid.Col = 8
            Grid.Row = row
            Grid.Text = CStr(DbRead.GetInt16(5))
            Grid.Rows = Grid.Rows + 1
            row = row + 1
        End While

        ' With no papers the count drops back to 1, so only the header is left and no selection is
        ' made.
        Grid.Rows = Grid.Rows - 1
        If Grid.Rows > 1 Then
            Grid.Row = 1
            Grid.Col = 0
            ' Selecting from column 0 to the last column highlights the whole first data row.
            Grid.ColSel = Grid.Cols - 1
        End If
        DbCon.Close()
    End Sub

    Private Sub SaveData()
        ' Permissions are checked before any connection opens; a denied delete goes back to modify
        ' so the loaded paper stays editable.
        If Perm.AddNew <> "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new papers in subject.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Perm.Modify <> "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify papers of subject.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Perm.Delete <> "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete papers of subject.", MsgBoxStyle.Information)
            ByteOperation = GC__MODIFY
            Exit Sub
        End If

        Dim DbCmd As OleDbCommand
        Dim DbCon As Object = New OleDbConnection
        Dim DbTran As OleDbTransaction

        DbCon.ConnectionString = ConString
        DbCon.open()

        ' Each blank check closes the connection it opened before leaving, because nothing else
        ' closes it on these paths.
        If Trim(cmbCourseCode.Text) = "" Then
            MsgBox("Course Code Should Not be Blank", MsgBoxStyle.Critical)
            cmbCourseCode.Focus()
            DbCon.Close()
            Exit Sub
        End If

        If Trim(cmbPart.Text) = "" Then
            MsgBox("Course Part Should Not be Blank", MsgBoxStyle.Critical)
            cmbPart.Focus()
            DbCon.Close()
            Exit Sub
        End If

        If Trim(cmbSemester.Text) = "" Then
            MsgBox("Course Part Should Not be Blank", MsgBoxStyle.Critical)
            cmbSemester.Focus()
            DbCon.Close()
            Exit Sub
        End If

        If Trim(cmbSubjectCode.Text) = "" Then
            MsgBox("Subject Code Should Not Be Blank", MsgBoxStyle.Critical)
            cmbSubjectCode.Focus()
            DbCon.Close()
            Exit Sub
        End If

        If Trim(txtPaperNo.Text) = "" Then
            MsgBox("Paper Number Should Not Be Blank", MsgBoxStyle.Critical)
            txtPaperNo.Focus()
            DbCon.Close()
            Exit Sub
        End If

        ' The database is changed only when MYQUIT is YES after ShowQuit.
        ShowQuit(ByteOperation)

        If MYQUIT = YES Then
            ' OleDb needs every command on a connection with an open transaction to have its
            ' Transaction property set, which is why each branch assigns DbTran before executing.
            DbTran = DbCon.BeginTransaction

            Try
                If ByteOperation = GC__ADDNEW Then
                    ' OleDb binds ? placeholders by position, not by name, so the order of the Add
                    ' calls must follow the column list here, where the max marks come before the
                    ' pass marks.
                    DbCmd = New OleDbCommand("Insert Into P_Papers_Subject (CourseCode,Part_Seq_No,SemesterNo,SubjectCode,PaperNo,PaperName,Max_Marks_Ext,Max_Marks_Int,Pass_Marks_Ext,Pass_Marks_Int) Values(?,?,?,?,?,?,?,?,?,?)", DbCon)
                    DbCmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    DbCmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
                    DbCmd.Parameters.Add(New OleDbParameter("@SemesterNo", cmbSemester.Text))
                    DbCmd.Parameters.Add(New OleDbParameter("@SubjectCode", Trim(cmbSubjectCode.Text)))
                    DbCmd.Parameters.Add(New OleDbParameter("@PaperNo", txtPaperNo.Text))
                    DbCmd.Parameters.Add(New OleDbParameter("@PaperName", Trim(txtPaperName.Text)))
                    ' A blank marks box is sent as "0", so a paper can be saved with only its
                    ' number and name.
                    DbCmd.Parameters.Add(New OleDbParameter("@Max_Marks_Ext", IIf(Trim(txtMaxMarksExt.Text) = "", "0", txtMaxMarksExt.Text)))
                    DbCmd.Parameters.Add(New OleDbParameter("@Max_Marks_Int", IIf(Trim(txtMaxMarksInt.Text) = "", "0", txtMaxMarksInt.Text)))
                    DbCmd.Parameters.Add(New OleDbParameter("@Pass_Marks_Ext", IIf(Trim(txtPassMarksExt.Text) = "", "0", txtPassMarksExt.Text)))
                    DbCmd.Parameters.Add(New OleDbParameter("@Pass_Marks_Int", IIf(Trim(txtPassMarksInt.Text) = "", "0", txtPassMarksInt.Text)))
                    DbCmd.Transaction = DbTran
                    DbCmd.ExecuteNonQuery()
                ElseIf ByteOperation = GC__MODIFY Then
                    ' The five key fields identify the row and only the name and marks change, so
                    ' the paper number itself cannot be changed by an update; the key parameters
                    ' must come after the five Set values.
                    DbCmd = New OleDbCommand("Update P_Papers_Subject Set PaperName=?, Max_Marks_Ext=?, Max_Marks_Int=?, Pass_Marks_Ext=?, Pass_Marks_Int=? Where CourseCode=? And Part_Seq_No=? And SemesterNo=? And SubjectCode=? And PaperNo=?", DbCon)
                    DbCmd.Parameters.Add(New OleDbParameter("@PaperName", Trim(txtPaperName.Text)))
                    DbCmd.Parameters.Add(New OleDbParameter("@Max_Marks_Ext", IIf(Trim(txtMaxMarksExt.Text) = "", "0", txtMaxMarksExt.Text)))
                    DbCmd.Parameters.Add(New OleDbParameter("@Max_Marks_Int", IIf(Trim(txtMaxMarksInt.Text) = "", "0", txtMaxMarksInt.Text)))
                    DbCmd.Parameters.Add(New OleDbParameter("@Pass_Marks_Ext", IIf(Trim(txtPassMarksExt.Text) = "", "0", txtPassMarksExt.Text)))
                    DbCmd.Parameters.Add(New OleDbParameter("@Pass_Marks_Int", IIf(Trim(txtPassMarksInt.Text) = "", "0", txtPassMarksInt.Text)))
                    DbCmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    DbCmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
                    DbCmd.Parameters.Add(New OleDbParameter("@SemesterNo", cmbSemester.Text))
                    DbCmd.Parameters.Add(New OleDbParameter("@SubjectCode", Trim(cmbSubjectCode.Text)))
                    DbCmd.Parameters.Add(New OleDbParameter("@PaperNo", txtPaperNo.Text))
                    DbCmd.Transaction = DbTran
                    DbCmd.ExecuteNonQuery()
                ElseIf ByteOperation = GC__DELETE Then
                    DbCmd = New OleDbCommand("Delete From P_Papers_Subject Where CourseCode=? And Part_Seq_No=? And SemesterNo=? And SubjectCode=? And PaperNo=?", DbCon)
                    DbCmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    DbCmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
                    DbCmd.Parameters.Add(New OleDbParameter("@SemesterNo", cmbSemester.Text))
                    DbCmd.Parameters.Add(New OleDbParameter("@SubjectCode", Trim(cmbSubjectCode.Text)))
                    DbCmd.Parameters.Add(New OleDbParameter("@PaperNo", txtPaperNo.Text))
                    DbCmd.Transaction = DbTran
                    DbCmd.ExecuteNonQuery()
                End If

                ' Commit happens only when the chosen statement ran without an exception; any
                ' error shows its message, rolls back and closes the connection.
                DbTran.Commit()
                DbCon.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                DbTran.Rollback()
                DbCon.Close()
            End Try

            ' On success or after a rollback the grid is refreshed and the form returns to add
            ' mode with the number and name cleared, while the marks boxes keep their values for
            ' the next paper.
            FillGrid()
            txtPaperNo.Text = ""
            txtPaperName.Text = ""
            ByteOperation = GC__ADDNEW 'Add
            lblHeading.Text = "Add New Papers In Subject"
            txtPaperNo.Focus()
        ElseIf ByteOperation = GC__DELETE Then
            ByteOperation = GC__MODIFY 'If user want to see screen
        End If
    End Sub

    Private Sub PrintData(ByVal Paperno As Byte)
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display the papers of subject.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim DbCmd As OleDbCommand
        Dim DbRead As OleDbDataReader
        Dim DbCon As Object = New OleDbConnection

        DbCon.ConnectionString = ConString
        DbCon.open()

        ' Nothing is read in add mode. Delete mode also loads the paper but keeps its heading,
        ' because only modify sets the heading.
        If ByteOperation <> GC__ADDNEW Then
            If ByteOperation = GC__MODIFY Then
                lblHeading.Text = "Modify Paper of Subject"
            End If
            ' This select lists both max marks before both pass marks, unlike FillGrid, and the
            ' GetInt16 indexes below follow this order.
            DbCmd = New OleDbCommand("Select PaperNo,PaperName,Max_Marks_Ext,Max_Marks_Int,Pass_Marks_Ext,Pass_Marks_Int From P_Papers_Subject Where CourseCode=? And Part_Seq_No=? And SemesterNo=? And SubjectCode=? And PaperNo=?", DbCon)
            DbCmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            DbCmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
            DbCmd.Parameters.Add(New OleDbParameter("@SemesterNo", cmbSemester.Text))
            DbCmd.Parameters.Add(New OleDbParameter("@SubjectCode", Trim(cmbSubjectCode.Text)))
            DbCmd.Parameters.Add(New OleDbParameter("@PaperNo", Paperno))
            DbRead = DbCmd.ExecuteReader

            If DbRead.Read = True Then
                txtPaperNo.Text = CType(DbRead.GetByte(0), String)
                txtPaperName.Text = Trim(DbRead.GetString(1))
                txtMaxMarksExt.Text = CType(DbRead.GetInt16(2), String)
                txtMaxMarksInt.Text = CType(DbRead.GetInt16(3), String)
                txtPassMarksExt.Text = CType(DbRead.GetInt16(4), String)
                txtPassMarksInt.Text = CType(DbRead.GetInt16(5), String)
            End If
        End If
        Panel1.Focus()
        txtPaperName.Focus()
        DbCon.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Saves in whatever mode ByteOperation holds, the same as Ctrl+S.
        SaveData()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub
End Class
