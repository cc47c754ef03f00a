' Maintains course parts in P_Course_Part through one MDI child form. Load fills the course list
' and the grid. Picking a grid row, or typing a part name already on file, switches the form from
' adding to modifying and loads that record through PrintData. SaveData checks, confirms and
' writes an insert, update or delete inside one transaction. ByteOperation is the mode the
' handlers share and change, and after a confirmed save the form closes and a fresh add form
' opens; each database step opens its own connection from DatabaseLibrary.ConString and closes it
' when done.
Imports System.Data.OleDb
Imports DatabaseLibrary
Public Class frmCoursePart
    ''' <summary>
    ''' Mode flag compared with GC__ADDNEW, GC__MODIFY, GC__DELETE and GC__DISPLAY; it is Public so
    ''' the opener can set it before the form loads, and the handlers below change it as a part is
    ''' picked or deleted.
    ''' </summary>
    Public ByteOperation As Byte
    ''' <summary>
    ''' Its AddNew, Modify, Delete and Display flags gate SaveData and PrintData; only the value "Y"
    ''' allows the action.
    ''' </summary>
    Private Perm As New PermissionOnCCC(410)

    Private Sub frmCoursePart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim IntactCon As Object = New OleDbConnection
        Dim IntactCmd As OleDbCommand
        Dim IntactRs As OleDbDataReader
        IntactCon.ConnectionString = DatabaseLibrary.ConString
        IntactCon.open()
        Me.MdiParent = MDIParent1
        ' Lists active courses plus any course whose code begins with '##', whatever its Active
        ' flag.
        IntactCmd = New OleDbCommand("Select CourseCode From P_Course Where Active='Y' or left(CourseCode,2)='##'", IntactCon)
        IntactRs = IntactCmd.ExecuteReader()
        While IntactRs.Read()
            cmbCourseCode.Items.Add(IntactRs.GetString(0))
        End While
        ' Only add mode changes the heading here; for modify the heading is set later by
        ' PrintData.
        If ByteOperation = GC__ADDNEW Then
            lblHeading.Text = "Create New Part Of Course"
        End If
        FillGrid()
        IntactCon.Close()
    End Sub

    Private Sub frmCoursePart_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = vbKeyEscape Then   'ESC
            ExitPoint()
        ElseIf KeyAscii = vbKeyReturn And Me.ActiveControl.Name <> txtBookNo.Name Then  'Enter
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub frmCoursePart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)
        ' KeyData keeps the modifier bits above the key code (Shift &H10000, Control &H20000, Alt
        ' &H40000), so dividing by &H10000 gives their sum as 1, 2 or 4; Ctrl+S yields 2, while
        ' Ctrl+Shift+S yields 3 and is not taken as a save.
        Dim Shift As Short = CShort(e.KeyData \ &H10000)
        If KeyCode = Keys.Down Then 'Down arrow
            Grid.Col = 0
            Grid.Focus()
        End If
        If KeyCode = Keys.S And Shift = 2 Then 'Ctrl+S
            SaveData()
        ElseIf KeyCode = Keys.D And Shift = 2 And ByteOperation <> GC__ADDNEW Then 'Ctrl+D
            ByteOperation = GC__DELETE
            SaveData()
            ' If SaveData returned without deleting (no permission, blocked by references, or not
            ' confirmed), the mode drops back to modify so a later Ctrl+S updates rather than
            ' deletes.
            If ByteOperation = GC__DELETE Then ByteOperation = GC__MODIFY
        End If
    End Sub

    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim IntCon As Object = New OleDbConnection
        Dim IntCmd As OleDbCommand
        IntCon.ConnectionString = DatabaseLibrary.ConString
        IntCon.open()
        IntCmd = New OleDbCommand("Select Course_Desc From P_Course Where CourseCode=?", IntCon)
        IntCmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        ' When no course matches, ExecuteScalar gives Nothing and Trim turns it into an empty
        ' description.
        txtCourseDescription.Text = Trim(CStr(IntCmd.ExecuteScalar()))
        ' The part belongs to the previous course, so it is cleared; PrintData sets the course
        ' before the part for this reason.
        txtPart.Text = ""
        IntCmd = Nothing
        IntCon.Close()
    End Sub

    Private Sub txtPart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPart.KeyDown
        If ByteOperation <> GC__DISPLAY And Me.Visible Then
            ' Arrow keys in the part box move the grid selection, except in display mode or before
            ' the form is visible.
            MoveUpDown(Grid, CInt(e.KeyCode))
        End If
    End Sub

    Private Sub txtPart_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPart.LostFocus
        Dim IntactCon As Object = New OleDbConnection
        Dim IntactCmd As OleDbCommand
        IntactCon.ConnectionString = DatabaseLibrary.ConString
        IntactCon.open()
        IntactCmd = New OleDbCommand("Select Part From P_Course_Part Where CourseCode=? And Part=?", IntactCon)
        IntactCmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        IntactCmd.Parameters.Add(New OleDbParameter("@Part", Trim(txtPart.Text)))
        ' The lookup runs only for a non-blank part in add mode, because the And pair is evaluated
        ' before AndAlso; with no match ExecuteScalar gives Nothing, which trims to "" and never
        ' equals a non-blank part.
        If Trim(txtPart.Text) <> "" And ByteOperation = GC__ADDNEW AndAlso Trim(CStr(IntactCmd.ExecuteScalar())) = Trim(txtPart.Text) Then
            ' Typing a part already on file for the course turns the new entry into an edit of
            ' that part and loads its sequence, book numbers and paper counts.
            ByteOperation = GC__MODIFY
            PrintData(cmbCourseCode.Text, Trim(txtPart.Text))
        End If
        IntactCon.Close()
    End Sub

    Private Sub txtPart_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPart.TextChanged
        If ByteOperation <> GC__DISPLAY And Me.Visible Then
            ' Column 7 holds the part name in FillGrid's layout, so the grid search follows the
            ' typed text.
            MSHGridFind(Grid, txtPart.Text, 7)
        End If
    End Sub

    Private Sub txtSequenceNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSequenceNumber.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' The key code goes to GetDigit with the box's current text; if KeyAscii ends as 0 it is
        ' marked handled so the key never reaches the box. The other numeric boxes use the same
        ' pattern.
        GetDigit(txtSequenceNumber.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub txtNoOfCPapers_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNoOfCPapers.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        GetDigit(txtNoOfCPapers.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub txtNoOfOPapers_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNoOfOPapers.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        GetDigit(txtNoOfOPapers.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub txtBookNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBookNo.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' Enter here saves the form; the form-level handler skips this box so Enter does not also
        ' tab away.
        If KeyAscii = vbKeyReturn Then  'Enter
            SaveData()
        End If
        GetDigit(txtBookNo.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub txtBookNoP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBookNoP.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' Unlike txtBookNo, this box is not excluded from the form's Enter-to-Tab rule.
        If KeyAscii = vbKeyReturn Then  'Enter
            SaveData()
        End If
        GetDigit(txtBookNoP.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub Grid_KeyPressEvent(ByVal sender As System.Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid.KeyPressEvent
        Dim KeyAscii As Short = e.keyAscii
        Select Case KeyAscii
            ' Keys.D1 and Keys.D2 equal 49 and 50, the character codes of "1" and "2", so typing
            ' either digit on a grid row opens that row for modification using its course (column
            ' 5) and part (column 7).
            Case Keys.D1, Keys.D2
                ByteOperation = GC__MODIFY
                PrintData((Grid.TextMatrix(Grid.Row, 5)), Grid.TextMatrix(Grid.Row, 7))
                txtPart.Focus()
        End Select
    End Sub

    Private Sub ExitPoint()
        ' Clearing the part first means a LostFocus raised while the form closes sees a blank part
        ' and does no lookup.
        txtPart.Text = ""
        Me.Close()
    End Sub

    Private Sub FillGrid()
        Dim IntactCon As Object = New OleDbConnection
        Dim IntactCmd As OleDbCommand
        Dim IntactRs As OleDbDataReader
        Dim ColCount As Integer
        IntactCon.ConnectionString = DatabaseLibrary.ConString
        IntactCon.open()
        IntactCmd = New OleDbCommand("Select CourseCode,Part_Seq_No,Part,FeeBookNo,NoOfCPapers,NoOfOPapers,FeeBookNoP From P_Course_Part Order by CourseCode,Part_Seq_No", IntactCon)
        IntactRs = IntactCmd.ExecuteReader()
        ' ColCount is the grid row being written; row 0 holds the headings.
        ColCount = 1
        Grid.Clear()
        ' Each leading bar makes an unlabelled column, so columns 0 to 4 are blank and hidden
        ' below; '<' and '>' set left or right alignment of the visible headings.
        Grid.FormatString = "|||||<Course Code   |>Seq. No.|<Part|<Book No(R)|<Book No(P)|<Compl. Paper|<Opt. Paper"
        ' Starts with the heading row and one empty row; each record fills the last row and adds
        ' another, and the spare is removed after the loop. With 3 records Rows goes 2, 3, 4, 5
        ' and ends at 4.
        Grid.Rows = 2
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 0
        Grid.ColWidth(5) = SetColWidth(10)  'Course Code
        Grid.ColWidth(6) = SetColWidth(6)   'Seq. No.
        Grid.ColWidth(7) = SetColWidth(10)   'Part
        Grid.ColWidth(8) = SetColWidth(8)   'Book No(R)
        Grid.ColWidth(9) = SetColWidth(8)   'Book No(P)
        Grid.ColWidth(10) = SetColWidth(9)   'No Of Complsory Paper
        Grid.ColWidth(11) = SetColWidth(9)   'No Of Optional Paper
        While IntactRs.Read
            Grid.Col = 5
            Grid.Row = ColCount
            Grid.Text = IntactRs.GetString(0)
            Grid.Col = 6
            Grid.Row = ColCount
            ' The typed getters must match the stored column types: sequence and paper counts are
            ' read as Byte, book numbers as Int16, and any other stored type raises
            ' InvalidCastException.
            Grid.Text = CStr(IntactRs.GetByte(1))
            Grid.Col = 7
            Grid.Row = ColCount
            Grid.Text = IntactRs.GetString(2)
            Grid.Col = 8
            Grid.Row = ColCount
            Grid.Text = CStr(IntactRs.GetInt16(3))
            Grid.Col = 9
            Grid.Row = ColCount
            ' Grid column 9 takes reader field 6 (FeeBookNoP), so the grid order differs from the
            ' SELECT order.
            Grid.Text = CStr(IntactRs.GetInt16(6))
            Grid.Col = 10
            Grid.Row = ColCount
            Grid.Text = CStr(IntactRs.GetByte(4))
            Grid.Col = 11
            Grid.Row = ColCount
            Grid.Text = CStr(IntactRs.GetByte(5))
            Grid.Rows = Grid.Rows + 1
            ColCount = ColCount + 1
        End While
        Grid.Rows = Grid.Rows - 1
        ' With no records Rows falls back to 1, the heading row alone, and nothing is selected;
        ' otherwise the whole first data row is selected.
        If Grid.Rows > 1 Then
            Grid.Row = 1
            Grid.Col = 0
            Grid.ColSel = Grid.Cols - 1
        End If
        IntactCon.Close()
    End Sub

    Private Sub SaveData()
        ' Permission is checked against the current mode before any connection is opened.
        If Perm.AddNew <> "Y" And ByteOperation = GC__ADDNEW Then MsgBox("You are not authorised to add new course part.", MsgBoxStyle.Information) : Exit Sub
        If Perm.Modify <> "Y" And ByteOperation = GC__MODIFY Then MsgBox("You are not authorised to modify course part.", MsgBoxStyle.Information) : Exit Sub
        If Perm.Delete <> "Y" And ByteOperation = GC__DELETE Then MsgBox("You are not authorised to delete course part.", MsgBoxStyle.Information) : Exit Sub
        Dim SequenceNo As Byte
        Dim IntactCon As Object = New OleDbConnection
        Dim IntactCmd As OleDbCommand
        Dim IntactRs As OleDbDataReader
        IntactCon.ConnectionString = DatabaseLibrary.ConString
        IntactCon.open()
        If Trim(cmbCourseCode.Text) = "" Then
            MsgBox("Course Code Should Not be Blank", MsgBoxStyle.Critical)
            cmbCourseCode.Focus()
            IntactCon.Close()
            Exit Sub
        ElseIf Trim(txtPart.Text) = "" Then
            MsgBox("Course Part Should Not Be Blank", MsgBoxStyle.Critical)
            txtPart.Focus()
            IntactCon.Close()
            Exit Sub
        End If

        ' Blank book numbers get defaults: the R book becomes 1 and the P book copies the R book,
        ' so both blank gives 1 and 1, and R=4 with P blank gives 4 and 4.
        If Trim(txtBookNo.Text) = "" Then txtBookNo.Text = "1"
        If Trim(txtBookNoP.Text) = "" Then txtBookNoP.Text = txtBookNo.Text

        If Trim(txtSequenceNumber.Text) = "" Then
            MsgBox("Sequence Number Should Not be Blank", MsgBoxStyle.Critical)
            txtSequenceNumber.Focus()
            IntactCon.Close()
            Exit Sub
        End If

        If ByteOperation = GC__ADDNEW Then
            IntactCmd = New OleDbCommand("Select Part_Seq_No From P_Course_Part Where CourseCode=? And Part_Seq_No=?", IntactCon)
            IntactCmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            IntactCmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", txtSequenceNumber.Text))
            SequenceNo = CByte(IntactCmd.ExecuteScalar())
            ' A matching row means the typed sequence is already used in this course, and the add
            ' is refused.
            If SequenceNo = Trim(txtSequenceNumber.Text) Then
                MsgBox("Sequence Number Already Exists In Selected Course.", MsgBoxStyle.OkOnly)
                txtSequenceNumber.Focus()
                IntactCmd = Nothing
                IntactCon.Close()
                Exit Sub
            End If
            IntactCmd = Nothing
        End If
        ' Deletion is refused while any enrolment, installment, amount or fee voucher row refers
        ' to this course and part. These checks use the sequence box, as the delete itself
        ' does.
        If ByteOperation = GC__DELETE Then
            IntactCmd = New OleDbCommand("Select Part_Seq_No From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No And CourseCode=? and Part_Seq_No=?", IntactCon)
            IntactCmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            IntactCmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", Val(txtSequenceNumber.Text)))
            IntactRs = IntactCmd.ExecuteReader()
            If IntactRs.Read Then
                MsgBox("Deletion Ristricted...! There are some enrollment of students in this part of the selected course.", MsgBoxStyle.Critical)
                IntactCon.Close()
                Exit Sub
            End If
            IntactRs.Close()
            IntactCmd = Nothing
            IntactRs = Nothing

            ' IsAnyRecord takes a literal condition, so quotes in the course code are doubled and
            ' the sequence passes through Val; code O'K with sequence "02" gives CourseCode='O''K'
            ' And Part_Seq_No=2.
            If IsAnyRecord("P_Installment", "CourseCode='" & Replace(Trim(cmbCourseCode.Text), "'", "''") & "' And Part_Seq_No=" & CStr(Val(txtSequenceNumber.Text)) & " ") = True Then
                MsgBox("Deletion Ristricted...! There are some transactions in this part of the selected course.", MsgBoxStyle.Critical)
                IntactCon.Close()
                Exit Sub
            End If
            If IsAnyRecord("P_AmountInFH", "CourseCode='" & Replace(Trim(cmbCourseCode.Text), "'", "''") & "' And Part_Seq_No=" & CStr(Val(txtSequenceNumber.Text)) & " ") = True Then
                MsgBox("Deletion Ristricted...! There are some transactions in this part of the selected course.", MsgBoxStyle.Critical)
                IntactCon.Close()
                Exit Sub
            End If
            If IsAnyRecord("P_FeeVoucher", "CourseCode='" & Replace(Trim(cmbCourseCode.Text), "'", "''") & "' And Part_Seq_No=" & CStr(Val(txtSequenceNumber.Text)) & " ") = True Then
                MsgBox("Deletion Ristricted...! There are some transactions in this part of the selected course.", MsgBoxStyle.Critical)
                IntactCon.Close()
                Exit Sub
            End If
        End If
        ' Only MYQUIT = YES goes on to write; any other answer leaves the data unchanged.
        ShowQuit(ByteOperation)
        If MYQUIT = YES Then
            ' The insert, update or delete runs in one transaction; any exception shows its
            ' message, rolls back and leaves the table unchanged.
            Dim myTrans As OleDbTransaction = IntactCon.BeginTransaction
            Try
                If ByteOperation = GC__ADDNEW Then
                    IntactCmd = New OleDbCommand("Insert Into P_Course_Part (CourseCode,Part,Part_Seq_No,FeeBookNo,FeeBookNoP,NoOfCPapers,NoOfOPapers,PrintSubjectsOnVoucher) Values(?,?,?,?,?,?,?,?)", IntactCon)
                    IntactCmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    IntactCmd.Parameters.Add(New OleDbParameter("@Part", Trim(txtPart.Text)))
                    ' OleDb binds '?' markers by position, so the Add order must match the column
                    ' order in the statement; Val gives 0 for blank text and stops at the first
                    ' non-digit, e.g. "12a" gives 12.
                    IntactCmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", Val(txtSequenceNumber.Text)))
                    IntactCmd.Parameters.Add(New OleDbParameter("@FeeBookNo", Val(txtBookNo.Text)))
                    IntactCmd.Parameters.Add(New OleDbParameter("@FeeBookNoP", Val(txtBookNoP.Text)))
                    IntactCmd.Parameters.Add(New OleDbParameter("@NoOfCPapers", IIf(Trim(txtNoOfCPapers.Text) = "", 0, Val(txtNoOfCPapers.Text))))
                    IntactCmd.Parameters.Add(New OleDbParameter("@NoOfOPapers", IIf(Trim(txtNoOfOPapers.Text) = "", 0, Val(txtNoOfOPapers.Text))))
                    IntactCmd.Parameters.Add(New OleDbParameter("@PrintSubjectsOnVoucher", IIf(chkPrnSubj.Checked, 1, 0)))
                    IntactCmd.Transaction = myTrans
                    IntactCmd.ExecuteNonQuery()
                ElseIf ByteOperation = GC__MODIFY Then
                    IntactCmd = New OleDbCommand("Update P_Course_Part Set Part=?,FeeBookNo=?,FeeBookNoP=?, NoOfCPapers=?, NoOfOPapers=?, PrintSubjectsOnVoucher=? Where CourseCode=? And Part_Seq_No=?", IntactCon)
                    IntactCmd.Parameters.Add(New OleDbParameter("@Part", Trim(txtPart.Text)))
                    IntactCmd.Parameters.Add(New OleDbParameter("@FeeBookNo", Val(txtBookNo.Text)))
                    IntactCmd.Parameters.Add(New OleDbParameter("@FeeBookNoP", Val(txtBookNoP.Text)))
                    IntactCmd.Parameters.Add(New OleDbParameter("@NoOfCPapers", IIf(Trim(txtNoOfCPapers.Text) = "", 0, Val(txtNoOfCPapers.Text))))
                    IntactCmd.Parameters.Add(New OleDbParameter("@NoOfOPapers", IIf(Trim(txtNoOfOPapers.Text) = "", 0, Val(txtNoOfOPapers.Text))))
                    IntactCmd.Parameters.Add(New OleDbParameter("@PrintSubjectsOnVoucher", IIf(chkPrnSubj.Checked, 1, 0)))
                    ' The key parameters come last because their markers are last in the Update;
                    ' the key cannot change here, since PrintData disables the course and sequence
                    ' boxes once a part is loaded.
                    IntactCmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    IntactCmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", Val(txtSequenceNumber.Text)))
                    IntactCmd.Transaction = myTrans
                    IntactCmd.ExecuteNonQuery()
                ElseIf ByteOperation = GC__DELETE Then
                    IntactCmd = New OleDbCommand("Delete From P_Course_Part Where CourseCode=? And Part_Seq_No=?", IntactCon)
                    IntactCmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    IntactCmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", Val(txtSequenceNumber.Text)))
                    IntactCmd.Transaction = myTrans
                    IntactCmd.ExecuteNonQuery()
                End If
                myTrans.Commit()
                IntactCon.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                myTrans.Rollback()
                IntactCon.Close()
            End Try
            ' Whether the write committed or rolled back, the form closes and a fresh add form
            ' opens, so no mode carries over to the next entry.
            txtPart.Text = ""
            Me.Close()
            ShowCoursePartForm(GC__ADDNEW)
        ElseIf ByteOperation = GC__DELETE Then
            ' A declined delete returns the form to modify mode with the loaded part still shown.
            ByteOperation = GC__MODIFY
        End If
        ' Closing an OleDbConnection that is already closed does nothing, so this call is harmless
        ' after the paths that closed it earlier.
        IntactCon.Close()
    End Sub

    Private Sub PrintData(ByVal strCourseCode As String, ByVal strPart As String)
        ' The Display permission is checked whether the load comes from a grid row or from a
        ' matching part name.
        If Perm.Display <> "Y" Then MsgBox("You are not authorised to display the course part details.", MsgBoxStyle.Information) : Exit Sub
        Dim IntactCon As Object = New OleDbConnection
        Dim IntactCmd As OleDbCommand
        Dim IntactRs As OleDbDataReader
        IntactCon.ConnectionString = DatabaseLibrary.ConString
        IntactCon.open()
        ' In add mode nothing is loaded; only the focus moves to the part box.
        If ByteOperation <> GC__ADDNEW Then
            If ByteOperation = GC__MODIFY Then
                lblHeading.Text = "Part Alteration Of Selected Course"
            End If
            ' The record is found by course and part name, not by sequence; if two parts of one
            ' course share a name, only the first row read is shown.
            IntactCmd = New OleDbCommand("Select P_Course.CourseCode, Course_Desc, Part, Part_Seq_No,FeeBookNo,NoOfCPapers,NoOfOPapers,PrintSubjectsOnVoucher,FeeBookNoP From P_Course,P_Course_Part Where P_Course.CourseCode = P_Course_Part.CourseCode And P_Course.CourseCode=? And Part=?", IntactCon)
            IntactCmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strCourseCode)))
            IntactCmd.Parameters.Add(New OleDbParameter("@Part", Trim(strPart)))
            IntactRs = IntactCmd.ExecuteReader()
            If IntactRs.Read() Then
                ' The course is set before the part because the course-change handler empties
                ' txtPart.
                cmbCourseCode.Text = IntactRs.GetString(0)
                txtCourseDescription.Text = Trim(IntactRs.GetString(1))
                txtPart.Text = Trim(IntactRs.GetString(2))
                txtSequenceNumber.Text = CStr(IntactRs.GetByte(3))
                txtBookNo.Text = CStr(IntactRs.GetInt16(4))
                txtBookNoP.Text = CStr(IntactRs.GetInt16(8))
                txtNoOfCPapers.Text = CStr(IntactRs.GetByte(5))
                txtNoOfOPapers.Text = CStr(IntactRs.GetByte(6))
                ' PrintSubjectsOnVoucher is stored as 1 or 0, matching what SaveData writes from
                ' chkPrnSubj.
                If IntactRs.GetByte(7) = 1 Then chkPrnSubj.Checked = True Else chkPrnSubj.Checked = False
            End If
            ' Course and sequence are the key the update and delete use, so they are locked once a
            ' part is loaded.
            txtSequenceNumber.Enabled = False
            cmbCourseCode.Enabled = False
        End If
        Panel1.Focus()
        txtPart.Focus()
        IntactCon.Close()
    End Sub
End Class
