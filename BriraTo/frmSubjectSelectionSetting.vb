''' <summary>
''' Maintains rows of P_SubjectSelectionSetting, each keyed by course code, part sequence number,
''' semester number and subject number and holding four text settings (SameC, OtherC, VocationalS,
''' CoCurrS). Picking a course loads its description and parts, picking a part sets PartSeqNo and
''' the semester choices, and each of these changes reloads the grid and calls PrintData. PrintData
''' fills the edit boxes from a matching row and switches ByteOperation between add and modify mode.
''' SaveData checks permissions and blank fields, asks for confirmation, then runs one insert,
''' update or delete in a transaction, refreshes the grid and returns to add mode. Every database
''' method opens and closes its own connection, and PartSeqNo must be set by a part selection before
''' the grid, display and save queries can match rows.
''' </summary>
Public Class frmSubjectSelectionSetting
    ''' <summary>
    ''' Current mode, one of GC__ADDNEW, GC__MODIFY or GC__DELETE; it is read in Load, then changed
    ''' by PrintData (found or not found), by Ctrl+D and by SaveData.
    ''' </summary>
    Public ByteOperation As Byte
    ''' <summary>
    ''' Sequence number of the selected part, used in place of the part text as the Part_Seq_No key
    ''' in every query; it is reset to 0 on a course change, and PrintData loads nothing while it is
    ''' 0.
    ''' </summary>
    Dim PartSeqNo As Byte

    ''' <summary>
    ''' Permission flags AddNew, Modify, Delete and Display are compared with "Y" before saving or
    ''' displaying.
    ''' </summary>
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(410)

    ''' <summary>
    ''' Fills the course list with active courses only, then draws the grid; with no course chosen
    ''' yet, FillGrid queries an empty course code and part 0, so the grid normally starts with only
    ''' its header.
    ''' </summary>
    Private Sub frmSubjectSelectionSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Con As Object
        Dim Com As OleDb.OleDbCommand
        Dim RecSrCourse As OleDb.OleDbDataReader

        Con = New OleDb.OleDbConnection
        Con.ConnectionString = ConString
        Call Con.open()

        MdiParent = MDIParent1

        Com = New OleDb.OleDbCommand("Select CourseCode From P_Course Where Active='Y'", Con)
        RecSrCourse = Com.ExecuteReader
        While RecSrCourse.Read
            cmbCourseCode.Items.Add(RecSrCourse.GetString(0))
        End While

        ' Only add mode sets the heading here; in other modes the heading keeps its designed text
        ' until PrintData or SaveData changes it.
        If ByteOperation = GC__ADDNEW Then
            lblHeading.Text = "Subject Selection Setting"
        End If

        Call FillGrid()
        Call Con.Close()
    End Sub

    Private Sub frmSubjectSelectionSetting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim keycode As Short
        Dim shiftkey As Short

        keycode = e.KeyCode
        ' Integer division by &H10000 moves the modifier bits down: Shift gives 1, Control 2 and
        ' Alt 4, so for Ctrl+S, (Keys.S Or Keys.Control) \ &H10000 = 2, while Ctrl+Shift+S gives 3
        ' and is ignored.
        shiftkey = e.KeyData \ &H10000

        If keycode = Keys.Down Then
            ' Down arrow sends focus to the grid at its first, hidden column.
            Grid.Col = 0
            Grid.Focus()
        End If

        ' Ctrl+S saves in whatever mode PrintData last set.
        If keycode = Keys.S And shiftkey = 2 Then
            Call SaveData()
        ElseIf keycode = Keys.D And shiftkey = 2 And ByteOperation <> GC__ADDNEW Then
            ' Ctrl+D works only when not in add mode, that is, after PrintData found a row for the
            ' selected keys; the mode is switched to delete for this one SaveData call.
            ByteOperation = GC__DELETE
            Call SaveData()
            ' If SaveData stopped before deleting, the record is still loaded, so return to modify mode.
            If ByteOperation = GC__DELETE Then ByteOperation = GC__MODIFY
        End If
    End Sub

    Private Sub frmSubjectSelectionSetting_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        Dim KeyAscii As Short = Asc(e.KeyChar)

        ' Escape closes the form from any control.
        If KeyAscii = Keys.Escape Then
            Call ExitPoint()
        Else
            ' Enter moves focus like Tab everywhere except in ComCoCurrS, where it is left to the
            ' control.
            If KeyAscii = Keys.Enter And Me.ActiveControl.Name <> Me.ComCoCurrS.Name Then
                System.Windows.Forms.SendKeys.Send("{TAB}")
            End If
        End If

        e.KeyChar = Chr(KeyAscii)

        ' A zero key code is swallowed; other keys pass through unchanged.
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' A course change loads the description and parts, resets PartSeqNo to 0 and sets up the
    ''' semester box; the FillGrid and PrintData calls at the end therefore run with part 0, so the
    ''' grid shows nothing for the new course until a part is chosen.
    ''' </summary>
    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim Con As Object
        Dim Com As OleDb.OleDbCommand
        Dim RecSrPC As OleDb.OleDbDataReader

        Con = New OleDb.OleDbConnection
        Con.ConnectionString = ConString
        Call Con.open()

        Com = New OleDb.OleDbCommand("Select Course_Desc From P_Course Where CourseCode=?", Con)
        Com.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(Me.cmbCourseCode.Text)))
        ' ExecuteScalar returns Nothing when no course row matches, and Trim turns that into an
        ' empty description.
        txtCourseDescription.Text = Trim(Com.ExecuteScalar)
        Com = Nothing

        Com = New OleDb.OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", Con)
        Com.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(Me.cmbCourseCode.Text)))
        RecSrPC = Com.ExecuteReader
        cmbPart.Items.Clear()
        PartSeqNo = 0
        While RecSrPC.Read
            cmbPart.Items.Add(Trim(RecSrPC.GetString(0)))
        End While
        Com = Nothing
        RecSrPC = Nothing
        Call Con.Close()

        ' For a semester course the semester list is left empty here and filled when a part is
        ' picked; otherwise the semester key is fixed at "0".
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


        Call FillGrid()
        Call PrintData()
    End Sub

    Private Sub cmbPart_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPart.SelectedValueChanged
        ' PartSeqNo comes from the course and part text; the semester numbers below are derived
        ' from it.
        PartSeqNo = GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text)

        If Trim(IsSemesterSystem(cmbCourseCode.Text)) = "Y" Then
            lblSemester.Enabled = True
            cmbSemester.Enabled = True
            cmbSemester.Items.Clear()
            ' Each part covers two semesters, 2n-1 and 2n: part sequence 2 offers semesters 3 and
            ' 4, with 3 selected by default.
            cmbSemester.Items.Add(PartSeqNo * 2 - 1)
            cmbSemester.Items.Add(PartSeqNo * 2)
            cmbSemester.Text = PartSeqNo * 2 - 1
        Else
            lblSemester.Enabled = False
            cmbSemester.Enabled = False
            ' Non-semester courses always use semester "0", so saved rows and lookups for them
            ' carry SemesterNo 0.
            cmbSemester.Items.Clear()
            cmbSemester.Items.Add("0")
            cmbSemester.Text = "0"
        End If

        Call FillGrid()
        Call PrintData()
    End Sub

    ''' <summary>
    ''' A new semester changes the grid filter and the record key, so both views are reloaded.
    ''' </summary>
    Private Sub cmbSemester_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSemester.SelectedValueChanged
        Call FillGrid()
        Call PrintData()
    End Sub

    ''' <summary>
    ''' The subject number is only part of the record key, not the grid filter, so just the edit
    ''' boxes are reloaded.
    ''' </summary>
    Private Sub cmbSubjectNo_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSubjectNo.SelectedValueChanged
        Call PrintData()
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lists every subject row for the selected course, part and semester, ordered by subject
    ''' number, in visible columns 3 to 7.
    ''' </summary>
    Private Sub FillGrid()
        Dim Con As Object
        Dim Com As OleDb.OleDbCommand
        Dim RecSr As OleDb.OleDbDataReader
        Dim i As Integer

        Con = New OleDb.OleDbConnection
        Con.ConnectionString = ConString
        Call Con.open()

        Com = New OleDb.OleDbCommand("Select SubjectNo,SameC,OtherC,VocationalS,CoCurrS From P_SubjectSelectionSetting Where CourseCode=? And Part_Seq_No=? And SemesterNo=? Order by SubjectNo", Con)
        Com.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        Com.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
        Com.Parameters.Add(New OleDb.OleDbParameter("@SemesterNo", cmbSemester.Text))
        RecSr = Com.ExecuteReader
        ' Row 0 is the header, so data starts at row 1.
        i = 1

        Grid.Clear()
        ' The leading empty captions make eight columns, and the first three are hidden with zero
        ' width below.
        Grid.FormatString = "|||Sub.No.|Same Course|Other Courses|Vocational Subjects|Co-Curriculam Subjects"
        ' The grid starts with the header plus one spare row; each record fills the spare row and
        ' adds another, and the extra row is removed after the loop. For 3 records the row count
        ' goes 2, 3, 4, 5 and ends at 4, while with none it ends at 1, header only.
        Grid.Rows = 2
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 1000
        Grid.ColWidth(4) = 2000
        Grid.ColWidth(5) = 2000
        Grid.ColWidth(6) = 2000
        Grid.ColWidth(7) = 2400

        While RecSr.Read
            Grid.Col = 3
            Grid.Row = i
            ' SubjectNo is read as a byte and the other four columns as strings, so the table's
            ' column types must match these calls.
            Grid.Text = RecSr.GetByte(0)

            Grid.Col = 4
            Grid.Row = i
            Grid.Text = RecSr.GetString(1)

            Grid.Col = 5
            Grid.Row = i
            Grid.Text = RecSr.GetString(2)

            Grid.Col = 6
            Grid.Row = i
            Grid.Text = RecSr.GetString(3)

            Grid.Col = 7
            Grid.Row = i
            Grid.Text = RecSr.GetString(4)

            Grid.Rows = Grid.Rows + 1
            i = i + 1
        End While

        Grid.Rows = Grid.Rows - 1

        ' When there is at least one data row, the first one is selected across all columns.
        If Grid.Rows > 1 Then
            Grid.Row = 1
            Grid.Col = 0
            Grid.ColSel = Grid.Cols - 1
        End If
        Call Con.Close()
    End Sub

    ''' <summary>
    ''' Permission checks come before any connection is opened, and each one applies only to the
    ''' current mode.
    ''' </summary>
    Private Sub SaveData()
        If Perm.AddNew <> "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new subject selection setting.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Perm.Modify <> "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify subject selection setting.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Perm.Delete <> "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete subject selection setting.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim Con As Object
        Dim Com As OleDb.OleDbCommand

        Con = New OleDb.OleDbConnection
        Con.ConnectionString = ConString
        Call Con.open()

        ' Each blank-field check closes the connection before leaving and focuses the empty
        ' control.
        If Trim(cmbCourseCode.Text) = "" Then
            MsgBox("Course Code Should Not be Blank", MsgBoxStyle.Critical)
            cmbCourseCode.Focus()
            Call Con.Close()
            Exit Sub
        End If

        If Trim(cmbPart.Text) = "" Then
            MsgBox("Course Part Should Not be Blank", MsgBoxStyle.Critical)
            cmbPart.Focus()
            Call Con.Close()
            Exit Sub
        End If

        If Trim(cmbSemester.Text) = "" Then
            MsgBox("Semester Should Not Be Blank", MsgBoxStyle.Critical)
            cmbSemester.Focus()
            Call Con.Close()
            Exit Sub
        End If

        If Trim(cmbSubjectNo.Text) = "" Then
            MsgBox("Subject Number Should Not Be Blank", MsgBoxStyle.Critical)
            cmbSubjectNo.Focus()
            Call Con.Close()
            Exit Sub
        End If

        If Trim(ComSameC.Text) = "" Then
            MsgBox(" Same Course Should Not Be Blank", MsgBoxStyle.Critical)
            ComSameC.Focus()
            Call Con.Close()
            Exit Sub
        End If

        If Trim(ComOtherC.Text) = "" Then
            MsgBox("Other Courses Should Not Be Blank", MsgBoxStyle.Critical)
            ComOtherC.Focus()
            Call Con.Close()
            Exit Sub
        End If

        If Trim(ComVocationalS.Text) = "" Then
            MsgBox("Vocational Subjects Should Not Be Blank", MsgBoxStyle.Critical)
            ComVocationalS.Focus()
            Call Con.Close()
            Exit Sub
        End If

        If Trim(ComCoCurrS.Text) = "" Then
            MsgBox("Co-Curriculum Subject Should Not Be Blank", MsgBoxStyle.Critical)
            ComCoCurrS.Focus()
            Call Con.Close()
            Exit Sub
        End If

        ' ShowQuit receives the mode; MYQUIT is read after it returns to decide whether to write.
        Call ShowQuit(ByteOperation)

        ' The write goes ahead only when MYQUIT is YES.
        If MYQUIT = YES Then
            ' All three operations run inside this transaction, and each command must have it
            ' assigned before executing.
            Dim trans As OleDb.OleDbTransaction = Con.BeginTransaction

            Try
                If ByteOperation = GC__ADDNEW Then
                    Com = New OleDb.OleDbCommand("Insert Into P_SubjectSelectionSetting (CourseCode,Part_Seq_No,SemesterNo,SubjectNo,SameC,OtherC,VocationalS,CoCurrS) Values(?,?,?,?,?,?,?,?)", Con)
                    Com.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    ' The part key is written from PartSeqNo, not from the part text shown in
                    ' cmbPart.
                    Com.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
                    Com.Parameters.Add(New OleDb.OleDbParameter("@SemesterNo", cmbSemester.Text))
                    Com.Parameters.Add(New OleDb.OleDbParameter("@SubjectNo", Trim(cmbSubjectNo.Text)))
                    Com.Parameters.Add(New OleDb.OleDbParameter("@SameC", Trim(ComSameC.Text)))
                    Com.Parameters.Add(New OleDb.OleDbParameter("@OtherC", Trim(ComOtherC.Text)))
                    Com.Parameters.Add(New OleDb.OleDbParameter("@VocationalS", Trim(ComVocationalS.Text)))
                    Com.Parameters.Add(New OleDb.OleDbParameter("@CoCurrS", Trim(ComCoCurrS.Text)))
                    Com.Transaction = trans
                    Com.ExecuteNonQuery()

                ElseIf ByteOperation = GC__MODIFY Then
                    ' OleDb binds ? placeholders by position, not by name, so the parameters are
                    ' added with the four Set values first and then the four key values, matching
                    ' the SQL order.
                    Com = New OleDb.OleDbCommand("Update P_SubjectSelectionSetting Set SameC=?, OtherC=?, VocationalS=?, CoCurrS=? Where CourseCode=? And Part_Seq_No=? And SemesterNo=? And SubjectNo=?", Con)
                    Com.Parameters.Add(New OleDb.OleDbParameter("@SameC", Trim(ComSameC.Text)))
                    Com.Parameters.Add(New OleDb.OleDbParameter("@OtherC", Trim(ComOtherC.Text)))
                    Com.Parameters.Add(New OleDb.OleDbParameter("@VocationalS", Trim(ComVocationalS.Text)))
                    Com.Parameters.Add(New OleDb.OleDbParameter("@CoCurrS", Trim(ComCoCurrS.Text)))
                    Com.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    Com.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
                    Com.Parameters.Add(New OleDb.OleDbParameter("@SemesterNo", cmbSemester.Text))
                    Com.Parameters.Add(New OleDb.OleDbParameter("@SubjectNo", Trim(cmbSubjectNo.Text)))
                    Com.Transaction = trans
                    Com.ExecuteNonQuery()

                ElseIf ByteOperation = GC__DELETE Then
                    Com = New OleDb.OleDbCommand("Delete From P_SubjectSelectionSetting Where CourseCode=? And Part_Seq_No=? And SemesterNo=? And SubjectNo=?", Con)
                    Com.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    Com.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
                    Com.Parameters.Add(New OleDb.OleDbParameter("@SemesterNo", cmbSemester.Text))
                    Com.Parameters.Add(New OleDb.OleDbParameter("@SubjectNo", Trim(cmbSubjectNo.Text)))
                    Com.Transaction = trans
                    Com.ExecuteNonQuery()
                End If

                ' On success the transaction is committed and the connection closed; any exception
                ' shows its message and rolls back.
                trans.Commit()
                Call Con.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                trans.Rollback()
                Call Con.Close()
            End Try

            ' After either a commit or a rollback, the grid is redrawn and the form returns to add
            ' mode with the add heading.
            Call FillGrid()
            ByteOperation = GC__ADDNEW
            lblHeading.Text = "Subject Selection Setting"
        Else
            ' Declining an add or modify leaves the mode unchanged, so the same data can be saved
            ' again.
            If ByteOperation = GC__DELETE Then
                ByteOperation = GC__MODIFY
            End If
        End If

    End Sub

    Private Sub PrintData()
        ' Display permission is checked first; when denied, the edit boxes and mode are left as
        ' they were, and the message appears on every selection change.
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim Con As Object
        Dim Com As OleDb.OleDbCommand
        Dim RecSr As OleDb.OleDbDataReader

        Con = New OleDb.OleDbConnection
        Con.ConnectionString = ConString
        Call Con.open()

        ' A lookup runs only when all four key parts are present; PartSeqNo 0 means no part has
        ' been chosen.
        If Trim(cmbCourseCode.Text) <> "" And PartSeqNo <> 0 And Trim(cmbSemester.Text) <> "" And Trim(cmbSubjectNo.Text) <> "" Then
            Com = New OleDb.OleDbCommand("Select SameC,OtherC,VocationalS,CoCurrS From P_SubjectSelectionSetting Where CourseCode=? And Part_Seq_No=? And SemesterNo=? And SubjectNo=?", Con)
            Com.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", cmbCourseCode.Text))
            Com.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
            Com.Parameters.Add(New OleDb.OleDbParameter("@SemesterNo", cmbSemester.Text))
            Com.Parameters.Add(New OleDb.OleDbParameter("@SubjectNo", Trim(cmbSubjectNo.Text)))
            RecSr = Com.ExecuteReader

            ' A matching row loads the four settings and switches to modify mode; no match
            ' switches to add mode but leaves the edit boxes holding their previous text.
            If RecSr.Read Then
                ComSameC.Text = Trim(RecSr.GetString(0))
                ComOtherC.Text = Trim(RecSr.GetString(1))
                ComVocationalS.Text = Trim(RecSr.GetString(2))
                ComCoCurrS.Text = Trim(RecSr.GetString(3))
                ByteOperation = GC__MODIFY
                lblHeading.Text = "Modify Subject Selection Setting"
            Else
                ByteOperation = GC__ADDNEW
                lblHeading.Text = "Subject Selection Setting"
            End If
        End If
        Call Con.Close()
    End Sub

    ''' <summary>
    ''' The Save button takes the same path as Ctrl+S.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Call SaveData()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Call ExitPoint()
    End Sub
End Class
