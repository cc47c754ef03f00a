' Maintains marks-sheet records in P_MarksSheetInfo for one student, keyed by registration number,
' course part and semester. Entering or passing in a registration number runs PrintData, which
' loads the student's name and course, fills the part list and shows every stored marks sheet in
' the grid. Choosing a part or semester runs PrintInfo, which loads the matching row into the edit
' boxes and switches byteOperation between NEW and MODIFY. Ctrl+S, Ctrl+D or the Save button call
' SaveData, which checks permissions and inputs, writes inside a transaction, and then reruns
' PrintData so the grid and mode reflect the stored data. Each database routine opens and closes
' its own connection.
Imports System.Windows.Forms
Imports CommonLibrary
Imports ModuleLinkLibrary
Imports DatabaseLibrary
Imports System.Data.OleDb
Public Class frmMarksSheetInfo
    ''' <summary>
    ''' Current edit mode (GC__ADDNEW, GC__MODIFY or GC__DELETE); PrintData and PrintInfo set it,
    ''' and SaveData picks its permission check and SQL from it.
    ''' </summary>
    Public byteOperation As Byte
    ''' <summary>
    ''' Set by the caller before the form loads; a value above zero loads that student at once and
    ''' locks the registration box.
    ''' </summary>
    Public lngRegistrationNumber As Long
    Dim Perm As New PermissionOnCCC(905)
    ''' <summary>
    ''' Course of the loaded student, set only by PrintData; part and semester lookups depend on it,
    ''' so they only give results once a student has been loaded.
    ''' </summary>
    Dim strCourseCode As String
    ''' <summary>
    ''' Recomputed from strCourseCode and the part text before each use rather than trusted from an
    ''' earlier event.
    ''' </summary>
    Dim bytePartSeqNo As Byte
    Private Sub frmMarksSheetInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starts in NEW mode with a grid holding one header row and one blank row; PrintData
        ' rebuilds the same layout when it refills the grid.
        Me.MdiParent = MDIParent1
        byteOperation = GC__ADDNEW
        txtOperation.Text = "NEW"
        Grid.FormatString = "<Part|<Marks Sheet Date|<Roll Number|<Marks|<Passing Year"
        Grid.Rows = 2
        Grid.ColWidth(0) = 1800
        Grid.ColWidth(1) = 2000
        Grid.ColWidth(2) = 2600
        Grid.ColWidth(3) = 1200
        Grid.ColWidth(4) = 1300
        txtRegNumber.Focus()
        If lngRegistrationNumber > 0 Then
            txtRegNumber.Text = lngRegistrationNumber
            PrintData(lngRegistrationNumber)
            txtRegNumber.Enabled = False
        End If
    End Sub

    Private Sub frmMarksSheetInfo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        ' Escape closes the form; Enter is turned into Tab so the user can move between fields
        ' with Enter.
        If keyAscii = Keys.Escape Then
            ExitPoint()
        ElseIf keyAscii = Keys.Enter Then
            Windows.Forms.SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(keyAscii)
        If keyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmMarksSheetInfo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim keyCode As Short = e.KeyCode
        ' KeyData holds modifier flags above the low 16 bits, and dividing by &H10000 leaves 1 for
        ' Shift, 2 for Control and 4 for Alt. Ctrl+S gives &H20053 \ &H10000 = 2, while
        ' Ctrl+Shift+S gives 3, so only Control alone matches.
        Dim shift As Short = e.KeyData \ &H10000
        ' Save and delete are ignored while the registration box has focus, where Ctrl+F instead
        ' opens the registration search, and the search is offered only in NEW mode.
        If (keyCode = Asc("S") And shift = 2 And ((Not Me.ActiveControl.Name = txtRegNumber.Name))) Then
            SaveData()
        ElseIf (keyCode = Asc("D") And shift = 2 And (Not G__OPERATION = GC__ADDNEW) And ((Not Me.ActiveControl.Name = txtRegNumber.Name))) Then
            ' Delete reuses SaveData with the mode set to GC__DELETE; if the user declines the
            ' confirmation, SaveData sets the mode back to GC__MODIFY.
            byteOperation = GC__DELETE
            SaveData()
        ElseIf (keyCode = Asc("F") And shift = 2 And byteOperation = GC__ADDNEW And ((Me.ActiveControl.Name = txtRegNumber.Name))) Then
            ShowFindAndSetRegistrationNo(txtRegNumber)
        End If
    End Sub

    Private Sub txtRegNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegNumber.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        ' GetDigit receives the current text and the key; when it sets keyAscii to 0 the keystroke
        ' is marked handled below and never reaches the box.
        GetDigit(txtRegNumber.Text, keyAscii, CommonLibrary.Mode.Unsignedint)
        e.KeyChar = Chr(keyAscii)
        If keyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtRegNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRegNumber.LostFocus
        Dim cn As New OleDbConnection
        cn.ConnectionString = DatabaseLibrary.ConString
        cn.Open()
        Dim cmd As New OleDbCommand("Select Registration_No From P_Student Where Registration_No=?", cn)
        ' A blank number only clears the name, and SaveData refuses to save while the name is
        ' empty.
        If Trim(txtRegNumber.Text) <> "" Then
            cmd.Parameters.Add(New OleDbParameter("@Registration_No", Long.Parse(Trim(txtRegNumber.Text))))
            ' The lookup returns the registration number only when the student exists; a match
            ' loads the student through PrintData, otherwise focus goes back to the box.
            If cmd.ExecuteScalar = Long.Parse(txtRegNumber.Text) Then
                PrintData(Long.Parse(Trim(txtRegNumber.Text)))
            Else
                MsgBox("Registration Number Dose Not Exists.", MsgBoxStyle.Critical)
                txtRegNumber.Focus()
            End If
        Else
            lblName.Text = ""
        End If
        cmd = Nothing
        cn.Close()
    End Sub

    Private Sub txtPart_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPart.SelectedValueChanged
        ' Semester-system courses get two semesters per part: part sequence 3 offers semesters 5
        ' and 6 and preselects 5. Other courses get the single semester 0, which the queries then
        ' match on.
        bytePartSeqNo = GetPartSeqNo(strCourseCode, txtPart.Text)
        If Trim(IsSemesterSystem(strCourseCode)) = "Y" Then
            lblSemester.Enabled = True
            cmbSemester.Enabled = True
            cmbSemester.Items.Clear()
            cmbSemester.Items.Add(bytePartSeqNo * 2 - 1)
            cmbSemester.Items.Add(bytePartSeqNo * 2)
            cmbSemester.Text = bytePartSeqNo * 2 - 1
        Else
            lblSemester.Enabled = False
            cmbSemester.Enabled = False
            cmbSemester.Items.Clear()
            cmbSemester.Items.Add("0")
            cmbSemester.Text = "0"
        End If
        PrintInfo()
    End Sub

    Private Sub cmbSemester_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSemester.SelectedValueChanged
        PrintInfo()
    End Sub


    Private Sub PrintInfo()
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim cn As New OleDbConnection
        cn.ConnectionString = DatabaseLibrary.ConString
        cn.Open()
        bytePartSeqNo = GetPartSeqNo(strCourseCode, txtPart.Text)
        If Trim(txtRegNumber.Text) <> "" Then
            ' Looks up the single marks sheet for this student, part and semester; OleDb binds the
            ' ? placeholders by position, so the two parameters must stay in this order.
            cmd = New OleDbCommand("Select RollNumber,MarksSheetDate,ObtMarks,PassingYear From P_MarksSheetInfo Where Registration_No=? And Part_Seq_No=" & bytePartSeqNo & "  And SemesterNo=?", cn)
            cmd.Parameters.Add(New OleDbParameter("@Registration_No", Long.Parse(Trim(txtRegNumber.Text))))
            cmd.Parameters.Add(New OleDbParameter("@SemesterNo", cmbSemester.Text))
            dr = cmd.ExecuteReader
            ' A found row fills the boxes and switches to MODIFY; no row switches to NEW but
            ' leaves the boxes holding their previous values. With a blank registration number the
            ' mode is left unchanged.
            If dr.Read Then
                txtRollNo.Text = Trim(dr.GetString(0))
                dtDate.Value = dr.GetDateTime(1)
                txtMarks.Text = dr.GetInt16(2)
                txtYear.Text = dr.GetInt16(3)
                byteOperation = GC__MODIFY
                txtOperation.Text = "MODIFY"
            Else
                byteOperation = GC__ADDNEW
                txtOperation.Text = "NEW"
            End If
        End If
        cmd = Nothing
        dr = Nothing
        cn.Close()
    End Sub

    Private Sub ExitPoint()
        ' Clearing the number first means that if its LostFocus handler runs while the form
        ' closes, it takes the blank branch and does no lookup.
        txtRegNumber.Text = ""
        Me.Close()
    End Sub

    Private Sub txtRollNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRollNo.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        GetDigit(txtRollNo.Text, keyAscii, CommonLibrary.Mode.Unsignedint)
        e.KeyChar = Chr(keyAscii)
        If keyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtMarks_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMarks.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        ' Marks and passing year use the unsigned float mode of GetDigit, while roll number and
        ' registration number use unsigned integer.
        GetDigit(txtMarks.Text, keyAscii, CommonLibrary.Mode.UnsignedFloat)
        e.KeyChar = Chr(keyAscii)
        If keyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYear.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        GetDigit(txtYear.Text, keyAscii, CommonLibrary.Mode.UnsignedFloat)
        e.KeyChar = Chr(keyAscii)
        If keyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Grid_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid.KeyPressEvent
        Dim keyAscii As Short = e.keyAscii
        ' Keys.D1 has code 49, the character 1, so pressing 1 on a data row copies that row into
        ' the edit boxes; row 0 is the header and is skipped.
        If (keyAscii = Keys.D1 And Grid.Row > 0) Then
            txtPart.Text = Trim(Grid.TextMatrix(Grid.Row, 0))
            dtDate.Text = Trim(Grid.TextMatrix(Grid.Row, 1))
            txtRollNo.Text = Trim(Grid.TextMatrix(Grid.Row, 2))
            txtMarks.Text = Trim(Grid.TextMatrix(Grid.Row, 3))
            txtYear.Text = Trim(Grid.TextMatrix(Grid.Row, 4))
            txtRollNo.Focus()
        End If
    End Sub

    Private Sub SaveData()
        ' Permission is checked against the current mode before anything else, so a missing right
        ' stops the save without touching the database.
        If Perm.AddNew <> "Y" And byteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new marks sheet info.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Perm.Modify <> "Y" And byteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify  marks sheet info.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Perm.Delete <> "Y" And byteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete  marks sheet info.", MsgBoxStyle.Information)
            Exit Sub
        End If

        '---connect to db
        Dim cn As New OleDbConnection
        cn.ConnectionString = DatabaseLibrary.ConString
        cn.Open()

        ' Inputs are checked in this order, and the first failure is reported, focuses its box and
        ' closes the connection.
        If (Trim(txtRegNumber.Text) = "") Then
            MsgBox("Registration Number Should Not Be Blank", MsgBoxStyle.Critical)
            txtRegNumber.Focus()
            cn.Close()
            Exit Sub
        ElseIf (Trim(lblName.Text) = "") Then
            MsgBox("Registration Number Should Not Found.", MsgBoxStyle.Critical)
            txtRegNumber.Focus()
            cn.Close()
            Exit Sub
        ElseIf (Trim(txtPart.Text) = "") Then
            MsgBox("Part Should Not Be Blank", MsgBoxStyle.Critical)
            txtPart.Focus()
            cn.Close()
            Exit Sub
        ElseIf (Trim(txtMarks.Text) = "") Then
            MsgBox("Marks Should Not Be Blank", MsgBoxStyle.Critical)
            txtMarks.Focus()
            cn.Close()
            Exit Sub
        ElseIf (Trim(txtYear.Text) = "") Then
            MsgBox("Passing Year Should Not Be Blank", MsgBoxStyle.Critical)
            txtYear.Focus()
            cn.Close()
            Exit Sub
        ElseIf Val(txtMarks.Text) <= 0 Then
            MsgBox("Marks Should Not Be Zero", MsgBoxStyle.Critical)
            txtMarks.Focus()
            cn.Close()
            Exit Sub
        End If
        ' Recomputed here so the part currently in the box, not an earlier selection, decides
        ' which row is written.
        bytePartSeqNo = GetPartSeqNo(strCourseCode, txtPart.Text)
        '---Same code for add,modify and delete
        ShowQuit(byteOperation)
        ' Nothing is written unless ShowQuit leaves MYQUIT at YES.
        If MYQUIT = YES Then
            Dim trx As OleDbTransaction
            ' Both statements run in one transaction, so a failed insert rolls back the delete and
            ' the old row survives.
            trx = cn.BeginTransaction
            Try
                ' New and modify share one path: any row for the same registration number, part
                ' and semester is deleted and a fresh one inserted, so a save in NEW mode over an
                ' existing row replaces it instead of adding a second one.
                If (byteOperation = GC__ADDNEW Or byteOperation = GC__MODIFY) Then
                    '======delete existing data for modify 
                    Dim cmd As New OleDbCommand("Delete From P_MarksSheetInfo Where Registration_No=" & Long.Parse(txtRegNumber.Text) & " And Part_Seq_No=" & bytePartSeqNo & " And SemesterNo=?", cn)
                    cmd.Parameters.Add(New OleDbParameter("@SemesterNo", cmbSemester.Text))
                    cmd.Transaction = trx
                    cmd.ExecuteNonQuery()
                    cmd = Nothing

                    '======add new data for modify and new
                    cmd = New OleDbCommand("Insert Into P_MarksSheetInfo (Registration_No,Part_Seq_No,SemesterNo,RollNumber,MarksSheetDate,ObtMarks,PassingYear) Values(?,?,?,?,?,?,?)", cn)
                    ' Parameters are bound by position to the seven ? marks, so they must follow
                    ' the order of the column list.
                    cmd.Parameters.Add(New OleDbParameter("@Registration_No", Long.Parse(txtRegNumber.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", bytePartSeqNo))
                    cmd.Parameters.Add(New OleDbParameter("@SemesterNo", cmbSemester.Text))
                    cmd.Parameters.Add(New OleDbParameter("@RollNumber", Trim(txtRollNo.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@MarksSheetDate", dtDate.Text))
                    cmd.Parameters.Add(New OleDbParameter("@ObtMarks", txtMarks.Text))

                    cmd.Parameters.Add(New OleDbParameter("@PassingYear", txtYear.Text))
                    cmd.Transaction = trx
                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                ElseIf byteOperation = GC__DELETE Then
                    '======delete existing data for delete
                    Dim cmd As New OleDbCommand("Delete From P_MarksSheetInfo Where Registration_No=" & Long.Parse(txtRegNumber.Text) & " And Part_Seq_No=" & bytePartSeqNo & " And SemesterNo=?", cn)
                    cmd.Parameters.Add(New OleDbParameter("@SemesterNo", cmbSemester.Text))
                    cmd.Transaction = trx
                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                End If
                trx.Commit()
                cn.Close()
            Catch ex As Exception
                ' On any failure the error is shown and the transaction is rolled back, leaving
                ' the table as it was.
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                trx.Rollback()
                cn.Close()
            End Try
            ' Runs after success or failure alike; it reloads the grid and resets the mode to NEW.
            PrintData(Long.Parse(Trim(txtRegNumber.Text)))
        Else
            ' A declined delete returns to MODIFY so that a later Ctrl+S saves the record instead
            ' of deleting it.
            If byteOperation = GC__DELETE Then
                byteOperation = GC__MODIFY
            End If
        End If
    End Sub

    Private Sub PrintData(ByVal lngRegistrationNo As Long)
        Dim intCount As Integer
        Dim cn As New OleDbConnection
        cn.ConnectionString = DatabaseLibrary.ConString
        cn.Open()

        ' Every load starts in NEW mode; PrintInfo switches to MODIFY once a stored row for the
        ' chosen part and semester is found.
        byteOperation = GC__ADDNEW
        txtOperation.Text = "NEW"

        Dim cmd As New OleDbCommand("Select StudentName,CourseCode From P_Student Where Registration_No=" & lngRegistrationNo & " ", cn)
        Dim dr As OleDbDataReader = cmd.ExecuteReader
        ' An unknown number is reported and the method returns before the part list and grid are
        ' touched, so they keep showing the previous student.
        If dr.Read Then
            lblName.Text = dr.GetString(0)
            strCourseCode = dr.GetString(1)
            lblCourse.Text = GetCourseDescToCourseCode(strCourseCode)
        Else
            MsgBox("Invalid Registration Number.", MsgBoxStyle.Critical)
            txtRegNumber.Focus()
            cn.Close()
            Exit Sub
        End If
        cmd = Nothing
        dr = Nothing

        ' For semester courses the semester list is left empty here and is filled when a part is
        ' chosen.
        If Trim(IsSemesterSystem(strCourseCode)) = "Y" Then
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

        ' Fills the part list with the course's parts; choosing one drives the semester list and
        ' PrintInfo.
        cmd = New OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", cn)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strCourseCode)))
        dr = cmd.ExecuteReader
        txtPart.Items.Clear()
        While dr.Read
            txtPart.Items.Add(Trim(dr.GetString(0)))
        End While
        cmd = Nothing
        dr = Nothing

        cmd = New OleDbCommand("Select Part_Seq_No,MarksSheetDate,RollNumber,ObtMarks,PassingYear From P_MarksSheetInfo Where Registration_No=" & lngRegistrationNo & " Order By Part_Seq_No", cn)
        dr = cmd.ExecuteReader

        intCount = 1
        Grid.Clear()
        Grid.FormatString = "<Part|<Marks Sheet Date|<Roll Number|<Marks|<Passing Year"
        Grid.Rows = 2
        Grid.ColWidth(0) = 1800
        Grid.ColWidth(1) = 2000
        Grid.ColWidth(2) = 2600
        Grid.ColWidth(3) = 1200
        Grid.ColWidth(4) = 1300
        ' Each record fills row intCount and then adds one more row, so the grid ends with a spare
        ' blank row. Three records leave Rows at 5, and the line after the loop trims it to 4, the
        ' header plus three; with no records Rows drops from 2 to 1, the header alone.
        While dr.Read
            Grid.Col = 0
            Grid.Row = intCount
            ' The stored part sequence number is turned back into a part name through GetPart, so
            ' the grid shows the same text the part list uses.
            Grid.Text = DatabaseLibrary.GetPart(strCourseCode, dr.GetByte(0))
            Grid.Col = 1
            Grid.Row = intCount
            Grid.Text = Format(dr.GetDateTime(1), "dd-MMM-yyyy")
            Grid.Col = 2
            Grid.Row = intCount
            Grid.Text = dr.GetString(2)
            Grid.Col = 3
            Grid.Row = intCount
            Grid.Text = dr.GetInt16(3)
            Grid.Col = 4
            Grid.Row = intCount
            Grid.Text = dr.GetInt16(4)
            Grid.Rows = Grid.Rows + 1
            intCount = intCount + 1
        End While
        Grid.Rows = Grid.Rows - 1
        ' When data exists, the first data row is selected across all columns.
        If Grid.Rows > 1 Then
            Grid.Row = 1
            Grid.Col = 0
            Grid.ColSel = Grid.Cols - 1
        End If
        cmd = Nothing
        dr = Nothing
        cn.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub
End Class
