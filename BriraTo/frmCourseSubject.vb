' Maintains subject rows of P_Course_Subject, each identified by course code, part sequence
' number, semester number and subject code, through OleDb. Most methods open their own connection
' and close it before returning. Picking a course loads its parts and semester choices. Picking a
' part sets PartSeqNo and the semester numbers, and each of these selections refreshes the grid.
' ByteOperation holds the current mode (add new, modify or delete): leaving the subject code box
' on an existing code, or pressing 1 in the grid, switches to modify and loads that row through
' PrintData. SaveData checks permissions and required fields, writes inside a transaction, and
' then returns the form to add-new mode.
Imports System.Data.OleDb


Public Class frmCourseSubject
    ''' <summary>
    ''' Mode flag compared with GC__ADDNEW, GC__MODIFY and GC__DELETE throughout; being public it
    ''' can be set before the form loads, and Load only changes the heading when it equals
    ''' GC__ADDNEW.
    ''' </summary>
    Public ByteOperation As Byte
    ''' <summary>
    ''' Part sequence number used as the Part_Seq_No parameter in every query; it is reset to 0 when
    ''' the course changes and set again when a part is picked.
    ''' </summary>
    Dim PartSeqNo As Byte
    ''' <summary>
    ''' Its AddNew, Modify, Delete and Display members are each compared with "Y" before the
    ''' matching action is allowed.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(410) 'As PermissionOnCCC

    Private Sub frmCourseSubject_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim AdoCon As Object
        Dim AdoCmd As OleDb.OleDbCommand
        Dim AdoDataReader As OleDb.OleDbDataReader


        AdoCon = New OleDb.OleDbConnection
        AdoCon.ConnectionString = ConString
        AdoCon.Open()

        ' Shows the form inside the main MDI window.
        Me.MdiParent = MDIParent1

        ' Default values for new subjects: cmbYesNo feeds IsActive, cmbIsPractical feeds
        ' IsPracticalSubject.
        cmbYesNo.Text = "Yes"
        cmbIsPractical.Text = "No"

        ' Lists active courses, plus any course whose code starts with "##" whatever its Active
        ' flag.
        AdoCmd = New OleDb.OleDbCommand("Select CourseCode From P_Course Where Active='Y' or left(CourseCode,2)='##'", AdoCon)
        AdoDataReader = AdoCmd.ExecuteReader
        While AdoDataReader.Read
            cmbCourseCode.Items.Add(AdoDataReader.GetString(0))
        End While

        If ByteOperation = GC__ADDNEW Then
            lblHeading.Text = "Add New Subject In Course"
        End If

        ' At load no course or part is chosen yet, so the grid normally ends up with its header
        ' row only.
        Call FillGrid()
        AdoCon.Close()
    End Sub

    Private Sub frmCourseSubject_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim Key As Short
        Key = Asc(e.KeyChar)
        ' Escape closes the form; Enter acts as Tab everywhere except txtSubName, whose own
        ' KeyPress handler saves on Enter.
        If Key = vbKeyEscape Then
            Call ExitPoint()
        ElseIf Key = vbKeyReturn And Me.ActiveControl.Name <> txtSubName.Name Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(Key)
        If Key = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmCourseSubject_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode, Shift As Short
        KeyCode = e.KeyCode
        ' Dividing KeyData by &H10000 moves the modifier bits down: Shift gives 1, Control gives
        ' 2, Alt gives 4, so Shift = 2 below means Control alone (Ctrl+Shift gives 3).
        Shift = e.KeyData \ &H10000

        ' Down arrow moves focus into the grid at its first column.
        If KeyCode = System.Windows.Forms.Keys.Down Then
            Grid.Col = 0
            Grid.Focus()
        End If
        If KeyCode = System.Windows.Forms.Keys.S And Shift = 2 Then
            Call SaveData()
        ElseIf KeyCode = System.Windows.Forms.Keys.D And Shift = 2 And ByteOperation <> GC__ADDNEW Then
            ByteOperation = GC__DELETE
            Call SaveData()
            If ByteOperation = GC__DELETE Then ByteOperation = GC__MODIFY
        End If
    End Sub

    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim AdoCon As Object
        Dim AdoCmd As OleDb.OleDbCommand
        Dim AdoDataReader As OleDb.OleDbDataReader

        AdoCon = New OleDb.OleDbConnection
        AdoCon.ConnectionString = ConString
        AdoCon.Open()

        ' Shows the chosen course's description.
        AdoCmd = New OleDb.OleDbCommand("Select Course_Desc From P_Course Where CourseCode=?", AdoCon)
        AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        txtCourseDescription.Text = Trim(AdoCmd.ExecuteScalar)
        AdoCmd = Nothing

        ' To fill the combo of course parts according to selection of course code
        AdoCmd = New OleDb.OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", AdoCon)
        AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        AdoDataReader = AdoCmd.ExecuteReader
        cmbPart.Items.Clear()
        ' Parts are reloaded, so no part is chosen and the part number is cleared until one is
        ' picked.
        PartSeqNo = 0
        While AdoDataReader.Read
            cmbPart.Items.Add(Trim(AdoDataReader.GetString(0)))
        End While
        AdoCmd = Nothing : AdoDataReader = Nothing
        AdoCon.Close()
        ' For semester courses the semester list stays empty until a part is chosen; other courses
        ' always use semester "0".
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
        ' Refreshes with PartSeqNo 0, so rows appear only after a part is chosen.
        FillGrid()

    End Sub

    Private Sub cmbPart_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPart.SelectedValueChanged
        ' Converts the chosen part name into its sequence number for this course.
        PartSeqNo = GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text)
        If Trim(IsSemesterSystem(cmbCourseCode.Text)) = "Y" Then
            lblSemester.Enabled = True
            cmbSemester.Enabled = True
            cmbSemester.Items.Clear()
            ' Each part holds two semesters, for example part 2 offers 3 and 4 and defaults to 3.
            cmbSemester.Items.Add(((PartSeqNo * 2) - 1))
            cmbSemester.Items.Add((PartSeqNo * 2))
            cmbSemester.Text = (PartSeqNo * 2) - 1
        Else
            lblSemester.Enabled = False
            cmbSemester.Enabled = False
            cmbSemester.Items.Clear()
            cmbSemester.Items.Add("0")
            cmbSemester.Text = "0"
        End If
        Call FillGrid()
    End Sub

    Private Sub cmbSemester_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSemester.SelectedValueChanged
        ' Every semester change reloads the grid for the new semester.
        FillGrid()
    End Sub
    Private Sub txtSubCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubCode.LostFocus
        Dim AdoCon As Object
        Dim AdoCmd As OleDb.OleDbCommand

        AdoCon = New OleDb.OleDbConnection
        AdoCon.ConnectionString = ConString
        AdoCon.Open()

        AdoCmd = New OleDb.OleDbCommand("Select SubjectCode From P_Course_Subject Where CourseCode=? And Part_Seq_No=? And SubjectCode=?", AdoCon)
        AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
        AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@SubjectCode", Trim(txtSubCode.Text)))
        ' Runs only in add-new mode with a code and part entered; an existing code in this course
        ' and part switches to modify. PrintData also filters by the current semester, so the
        ' fields fill only when the row is in that semester.
        If Trim(txtSubCode.Text) <> "" And PartSeqNo <> 0 And ByteOperation = GC__ADDNEW Then
            If Trim(AdoCmd.ExecuteScalar) = Trim(txtSubCode.Text) Then
                ByteOperation = GC__MODIFY
                Call PrintData(cmbCourseCode.Text, Trim(txtSubCode.Text))
            End If
        End If
        AdoCon.Close()
    End Sub

    Private Sub txtSubName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSubName.KeyPress
        Dim Key As Short
        Key = Asc(e.KeyChar)
        If Key = vbKeyReturn Then
            Call SaveData()
        End If
        e.KeyChar = Chr(Key)
        If Key = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Grid_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid.KeyPressEvent
        Dim Key As Short
        Key = e.keyAscii
        ' Keys.D1 is 49, the character code of "1", so typing 1 on a grid row loads the subject
        ' code held in column 4 for editing.
        If Key = Keys.D1 Then
            ByteOperation = GC__MODIFY
            Call PrintData(cmbCourseCode.Text, Grid.TextMatrix(Grid.Row, 4))
            txtSubCode.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub txtSeqNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSeqNo.KeyPress
        Dim Key As Short
        Key = Asc(e.KeyChar)
        ' GetDigit checks the key against the unsigned-integer mode; when Key comes back as 0 the
        ' keystroke is discarded below.
        GetDigit(txtSeqNo.Text, Key, Mode.Unsignedint)
        e.KeyChar = Chr(Key)
        If Key = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ExitPoint()
        ' With the code box empty, a LostFocus raised on txtSubCode while closing skips its
        ' lookup.
        txtSubCode.Text = ""
        Me.Close()
    End Sub

    Private Sub FillGrid()
        Dim AdoCon As Object
        Dim AdoCmd As OleDb.OleDbCommand
        Dim AdoDataReader As OleDb.OleDbDataReader
        Dim RowNo As Integer

        AdoCon = New OleDb.OleDbConnection
        AdoCon.ConnectionString = ConString
        AdoCon.Open()

        ' Rows for the chosen course, part and semester only, in sequence order.
        AdoCmd = New OleDb.OleDbCommand("Select SeqNo,SubjectCode,SubjectName,IsPracticalSubject,IsActive From P_Course_Subject Where CourseCode=? And Part_Seq_No=? And SemesterNo=? Order by SeqNo", AdoCon)
        AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
        AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@SemesterNo", cmbSemester.Text))
        AdoDataReader = AdoCmd.ExecuteReader
        RowNo = 1
        Grid.Clear()
        ' Eight columns; the first three are hidden by zero width and columns 3 to 7 show the
        ' data.
        Grid.FormatString = "|||Seq.No.|Suject Code|Subject Name|Practical|Active"
        ' Starts with the header plus one blank row to write into; each record read adds a row,
        ' and the spare is dropped after the loop. Three records take Rows from 2 to 5, then back
        ' to 4 (header plus three).
        Grid.Rows = 2
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 1400
        Grid.ColWidth(4) = 2000
        Grid.ColWidth(5) = 4000
        Grid.ColWidth(6) = 1000
        Grid.ColWidth(7) = 1000

        While AdoDataReader.Read
            Grid.Col = 3
            Grid.Row = RowNo
            ' SeqNo is read as a 16-bit integer.
            Grid.Text = AdoDataReader.GetInt16(0)
            Grid.Col = 4
            Grid.Row = RowNo
            Grid.Text = AdoDataReader.GetString(1)
            Grid.Col = 5
            Grid.Row = RowNo
            Grid.Text = AdoDataReader.GetString(2)
            Grid.Col = 6
            Grid.Row = RowNo
            ' Stored flags "Y" show as "Yes"; any other value shows as "No".
            Grid.Text = IIf(Trim(AdoDataReader.GetString(3)) = "Y", "Yes", "No")
            Grid.Col = 7
            Grid.Row = RowNo
            Grid.Text = IIf(Trim(AdoDataReader.GetString(4)) = "Y", "Yes", "No")
            Grid.Rows = Grid.Rows + 1
            RowNo = RowNo + 1
        End While

        Grid.Rows = Grid.Rows - 1
        ' When data exists, the first data row is selected across all columns.
        If Grid.Rows > 1 Then
            Grid.Row = 1
            Grid.Col = 0
            Grid.ColSel = Grid.Cols - 1
        End If

        AdoCon.Close()
    End Sub
    Private Sub SaveData()

        Dim AdoCon As Object
        Dim AdoCmd As OleDb.OleDbCommand
        Dim AdoDataReader As OleDb.OleDbDataReader
        Dim AdoTrans As OleDb.OleDbTransaction

        ' Permission checks come before any connection is opened; each applies only to the current
        ' mode.
        If Perm.AddNew <> "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new Subject.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Perm.Modify <> "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify Subject.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Perm.Delete <> "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete Subject.", MsgBoxStyle.Information)
            Exit Sub
        End If

        AdoCon = New OleDb.OleDbConnection
        AdoCon.ConnectionString = ConString
        AdoCon.Open()

        ' Fields are checked in screen order and focus goes to the first blank one.
        If Trim(cmbCourseCode.Text) = "" Then
            MsgBox("Course Code Should Not be Blank", MsgBoxStyle.Critical)
            cmbCourseCode.Focus()
            AdoCon.Close()
            Exit Sub
        ElseIf Trim(cmbPart.Text) = "" Then
            MsgBox("Course Part Should Not be Blank", MsgBoxStyle.Critical)
            cmbPart.Focus()
            AdoCon.Close()
            Exit Sub
        ElseIf Trim(txtSubCode.Text) = "" Then
            MsgBox("Subject Code Should Not Be Blank", MsgBoxStyle.Critical)
            txtSubCode.Focus()
            AdoCon.Close()
            Exit Sub
        ElseIf Trim(txtSubName.Text) = "" Then
            MsgBox("Subject Name Should Not Be Blank", MsgBoxStyle.Critical)
            txtSubName.Focus()
            AdoCon.Close()
            Exit Sub
        ElseIf Trim(txtSeqNo.Text) = "" Then
            MsgBox("Subject Seq No. Should Not Be Blank", MsgBoxStyle.Critical)
            txtSeqNo.Focus()
            AdoCon.Close()
            Exit Sub
        End If

        If ByteOperation = GC__ADDNEW Then
            ' A new code must not exist anywhere in the table, in any course; the match ignores
            ' case.
            AdoCmd = New OleDb.OleDbCommand("Select SubjectCode From P_Course_Subject Where Upper(SubjectCode)=?", AdoCon)
            AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@SubjectCode", Trim(UCase(txtSubCode.Text))))
            AdoDataReader = AdoCmd.ExecuteReader()
            If AdoDataReader.Read Then
                MsgBox("Subject code already exists in some other course!")
                AdoDataReader.Close()
                AdoCon.Close()
                Exit Sub
            End If
            AdoDataReader = Nothing : AdoCmd = Nothing
        End If

        ' ShowQuit asks for confirmation and sets MYQUIT; only YES goes on to write.
        Call ShowQuit(Me.ByteOperation)
        If MYQUIT = YES Then
            AdoTrans = AdoCon.BeginTransaction

            Try
                If ByteOperation = GC__ADDNEW Then
                    ' SeqNo and SemesterNo are passed as the text typed or chosen, and the Yes/No
                    ' combos are stored as "Y" or "N".
                    AdoCmd = New OleDb.OleDbCommand("Insert Into P_Course_Subject (CourseCode,Part_Seq_No,SemesterNo,SubjectCode,SeqNo,SubjectName,IsPracticalSubject,IsActive) Values(?,?,?,?,?,?,?,?)", AdoCon)
                    AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
                    AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@SemesterNo", cmbSemester.Text))
                    AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@SubjectCode", Trim(txtSubCode.Text)))
                    AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@SeqNo", txtSeqNo.Text))
                    AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@SubjectName", Trim(txtSubName.Text)))
                    AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@IsPracticalSubject", IIf(Trim(cmbIsPractical.Text) = "Yes", "Y", "N")))
                    AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@IsActive", IIf(Trim(cmbYesNo.Text) = "Yes", "Y", "N")))
                    AdoCmd.Transaction = AdoTrans
                    AdoCmd.ExecuteNonQuery()
                ElseIf ByteOperation = GC__MODIFY Then
                    ' The row is found by its four key values; the subject code itself cannot be
                    ' changed here.
                    AdoCmd = New OleDb.OleDbCommand("Update P_Course_Subject Set SeqNo=?, SubjectName=?, IsPracticalSubject=?, IsActive=? Where CourseCode=? And Part_Seq_No=? And SemesterNo=? And SubjectCode=?", AdoCon)
                    AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@SeqNo", txtSeqNo.Text))
                    AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@SubjectName", Trim(txtSubName.Text)))
                    AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@IsPracticalSubject", IIf(Trim(cmbIsPractical.Text) = "Yes", "Y", "N")))
                    AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@IsActive", IIf(Trim(cmbYesNo.Text) = "Yes", "Y", "N")))
                    AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
                    AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@SemesterNo", cmbSemester.Text))
                    AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@SubjectCode", Trim(txtSubCode.Text)))
                    AdoCmd.Transaction = AdoTrans
                    AdoCmd.ExecuteNonQuery()
                ElseIf ByteOperation = GC__DELETE Then
                    AdoCmd = New OleDb.OleDbCommand("Delete From P_Course_Subject Where CourseCode=? And Part_Seq_No=? And SemesterNo=? And SubjectCode=?", AdoCon)
                    AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
                    AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@SemesterNo", cmbSemester.Text))
                    AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@SubjectCode", Trim(txtSubCode.Text)))
                    AdoCmd.Transaction = AdoTrans
                    AdoCmd.ExecuteNonQuery()
                End If
                AdoTrans.Commit()
                AdoCon.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                AdoTrans.Rollback()
                AdoCon.Close()
            End Try
            ' Runs after both commit and rollback: the grid is refreshed and the form is ready for
            ' the next subject, with the sequence number one higher (5 becomes 6, blank or
            ' non-numeric becomes 1).
            Call FillGrid()
            txtSubCode.Text = ""
            txtSubName.Text = ""
            txtSeqNo.Text = Val(txtSeqNo.Text) + 1
            ByteOperation = GC__ADDNEW
            lblHeading.Text = "Add New Subject In Course"
            txtSubCode.Focus()
        ElseIf ByteOperation = GC__DELETE Then
            ByteOperation = GC__MODIFY
        End If
        ' Earlier branches may already have closed the connection; closing again does nothing.
        AdoCon.Close()
    End Sub
    Private Sub PrintData(ByVal strCourseCode As String, ByVal strSubCode As String)
        Dim AdoCon As Object
        Dim AdoCmd As OleDb.OleDbCommand
        Dim AdoDataReader As OleDb.OleDbDataReader

        ' Without display permission nothing is loaded, although callers have already set modify
        ' mode.
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display Subject.", MsgBoxStyle.Information)
            Exit Sub
        End If

        AdoCon = New OleDb.OleDbConnection
        AdoCon.ConnectionString = ConString
        AdoCon.Open()

        ' Loads only when not adding; both callers set modify before calling.
        If ByteOperation <> GC__ADDNEW Then
            If ByteOperation = GC__MODIFY Then
                lblHeading.Text = "Subject Alteration Of Selected Course"
            End If
            ' Part and semester come from the form state, not from the arguments.
            AdoCmd = New OleDb.OleDbCommand("Select SeqNo,SubjectName,IsPracticalSubject,IsActive From P_Course_Subject Where CourseCode=? And Part_Seq_No=? And SemesterNo=? And SubjectCode=?", AdoCon)
            AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(strCourseCode)))
            AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartSeqNo))
            AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@SemesterNo", cmbSemester.Text))
            AdoCmd.Parameters.Add(New OleDb.OleDbParameter("@SubjectCode", Trim(strSubCode)))
            AdoDataReader = AdoCmd.ExecuteReader()
            ' With no match the fields keep their current values.
            If AdoDataReader.Read Then
                txtSubCode.Text = Trim(strSubCode)
                txtSeqNo.Text = AdoDataReader.GetInt16(0)
                txtSubName.Text = Trim(AdoDataReader.GetString(1))
                cmbIsPractical.Text = IIf(Trim(AdoDataReader.GetString(2)) = "Y", "Yes", "No")
                cmbYesNo.Text = IIf(Trim(AdoDataReader.GetString(3)) = "Y", "Yes", "No")
            End If
        End If
        Panel1.Focus()
        txtSubName.Focus()
        AdoCon.Close()
    End Sub

End Class
