' Lets a user enter roll number, marks sheet date, marks and passing year for every student of one
' course part and semester in the current session, working in an editable flex grid. Picking a
' course loads its parts and semester mode, picking a part sets PartSeqNo and the semester
' choices, and each such change reloads the grid through CheckExist and FillGrid. Editing goes
' through the single text box TxtTemp, which is placed over the current grid cell and copies every
' change straight back into that cell. SaveData then reads the grid and, after permission checks
' and a ShowQuit confirmation, rewrites each student's record inside one transaction.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports ADODB
Imports DatabaseLibrary

Public Class frmRollNoFeeding
    Dim ExamSeqId As Long
    ''' <summary>
    ''' Sequence number of the chosen part, or 0 while no part is chosen; at 0, FillGrid draws only
    ''' the headers and the sort-option handlers skip reloading.
    ''' </summary>
    Dim PartSeqNo As Byte
    ''' <summary>
    ''' Never assigned, so it keeps the default Date value; FillGrid treats that date as no date,
    ''' and SaveData writes it when the date cell is blank.
    ''' </summary>
    Dim dtNull As Date

    Public Sub New()
        InitializeComponent()
        AddHandler Me.Load, AddressOf frmRollNoFeeding_Load
    End Sub

    ''' <summary>
    ''' Makes the form an MDI child, lists the active course codes, then draws the grid; PartSeqNo
    ''' is 0 here, so FillGrid stops after the headers.
    ''' </summary>
    Private Sub frmRollNoFeeding_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Cmd As OleDbCommand
        Dim Dr As OleDbDataReader
        Dim Cn As New OleDbConnection
        Cn.ConnectionString = ConString
        Cn.Open()
        Me.MdiParent = MDIParent1
        PartSeqNo = 0
        Cmd = New OleDbCommand("Select CourseCode From P_Course Where Active='Y'", Cn)
        Dr = Cmd.ExecuteReader
        Do While Dr.Read
            cmbCourseCode.Items.Add(Trim(Dr.GetString(0)))
        Loop
        Cmd = Nothing : Dr = Nothing
        Cn.Close()
        FillGrid()
    End Sub

    ''' <summary>
    ''' Keys.Escape and Keys.Enter equal the character codes of those keys, so the Asc value can be
    ''' compared with them directly; Enter is left alone inside TxtTemp, where TxtTemp_KeyDown uses
    ''' it to move down.
    ''' </summary>
    Private Sub frmRollNoFeeding_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If KeyAscii = System.Windows.Forms.Keys.Escape Then
            ExitPoint()
        ElseIf KeyAscii = System.Windows.Forms.Keys.Enter And Me.ActiveControl.Name <> TxtTemp.Name Then
            SendKeys.Send("{TAB}")
        End If
        ' Writes the code back as a VB6-style KeyAscii would; a code of 0 would cancel the key.
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub frmRollNoFeeding_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = e.KeyCode
        ' Modifier bits sit above the low 16 bits of KeyData, so this quotient is 1 for Shift, 2
        ' for Ctrl and 4 for Alt; Ctrl+Shift gives 3 and matches neither shortcut.
        Dim Shift As Short = e.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.S And Shift = 2 Then 'ctrl+S
            SaveData()
        ElseIf KeyCode = System.Windows.Forms.Keys.D And Shift = 2 And ByteOperation <> GC__ADDNEW Then 'ctrl+D
            ByteOperation = GC__DELETE
            SaveData()
        End If
    End Sub
    ''' <summary>
    ''' Holds the AddNew, Modify and Delete flags that SaveData compares with "Y" before any write.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(905)
    Public ByteOperation As Byte

    ''' <summary>
    ''' Loads the course description and part list and resets PartSeqNo to 0, so the grid holds only
    ''' headers until a part is chosen.
    ''' </summary>
    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim Cmd As OleDbCommand
        Dim Dr As OleDbDataReader
        Dim Cn As New OleDbConnection
        Cn.ConnectionString = ConString
        Cn.Open()
        Cmd = New OleDbCommand("Select Course_Desc From P_Course Where CourseCode=?", Cn)
        Cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        txtCourseName.Text = Trim(Cmd.ExecuteScalar())
        Cmd = Nothing
        Cmd = New OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", Cn)
        Cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        Dr = Cmd.ExecuteReader

        cmbPart.Items.Clear()
        PartSeqNo = 0
        Do While Dr.Read
            cmbPart.Items.Add(Trim(Dr.GetString(0)))
        Loop
        Cmd = Nothing
        Dr = Nothing
        Cn.Close()

        ' For semester courses the list is emptied and filled once a part is chosen; other courses
        ' get the single semester "0".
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

        CheckExist()

    End Sub

    ''' <summary>
    ''' For a semester course, part p offers semesters 2p-1 and 2p and picks the odd one; for
    ''' example, part 2 gives 3 and 4, with 3 selected.
    ''' </summary>
    Private Sub cmbPart_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPart.SelectedValueChanged
        PartSeqNo = GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text)

        If Trim(IsSemesterSystem(cmbCourseCode.Text)) = "Y" Then
            lblSemester.Enabled = True
            cmbSemester.Enabled = True
            cmbSemester.Items.Clear()
            cmbSemester.Items.Add((PartSeqNo * 2) - 1)
            cmbSemester.Items.Add((PartSeqNo * 2))
            cmbSemester.Text = (PartSeqNo * 2) - 1
        Else
            lblSemester.Enabled = False
            cmbSemester.Enabled = False
            cmbSemester.Items.Clear()
            cmbSemester.Items.Add("0")
            cmbSemester.Text = "0"
        End If

        CheckExist()
    End Sub

    Private Sub cmbSemester_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSemester.SelectedValueChanged
        CheckExist()
    End Sub

    Private Sub CheckExist()
        FillGrid()
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Changing the sort order reloads the grid, but only once a part is chosen.
    ''' </summary>
    Private Sub rdbReg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbReg.CheckedChanged
        If PartSeqNo <> 0 Then
            FillGrid()
        End If
    End Sub

    Private Sub rdbRollNumber_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If PartSeqNo <> 0 Then
            FillGrid()
        End If
    End Sub

    Private Sub rdbStudName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbStudName.CheckedChanged
        If PartSeqNo <> 0 Then
            FillGrid()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the database, which drops any unsaved edits, and re-enables the sort
    ''' options that TxtTemp_KeyPress disables once typing starts.
    ''' </summary>
    Private Sub FillGrid()
        Dim strFld As String
        Dim Cmd, Cmd1 As OleDbCommand
        Dim Dr, Dr1 As OleDbDataReader
        Dim Cn As New OleDbConnection
        Dim i As Integer

        Cn.ConnectionString = ConString
        Cn.Open()

        Grid.Clear()
        TxtTemp.Text = ""

        'Hiding part of grid to restrict user through that side
        grpSort.Enabled = True

        ' Data rows start at 5, and each student adds one row, so after n students Rows is 6+n
        ' with one unfilled row at the end, which is removed below.
        Grid.Rows = 6
        Grid.Cols = 9

        ' Zero heights and widths hide rows 0-3 and columns 0-1; row 4 holds the headings, and
        ' columns 2-8 hold the shown fields.
        Grid.RowHeight(0) = 0
        Grid.RowHeight(1) = 0
        Grid.RowHeight(2) = 0
        Grid.RowHeight(3) = 0

        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 1500
        Grid.ColWidth(3) = 2500
        Grid.ColWidth(4) = 2500
        Grid.ColWidth(5) = 2000
        Grid.ColWidth(6) = 1950
        Grid.ColWidth(7) = 1100
        Grid.ColWidth(8) = 1500

        Grid.TextMatrix(4, 2) = "Reg. Number"
        Grid.TextMatrix(4, 3) = "Student's Name"
        Grid.TextMatrix(4, 4) = "Father's Name"
        Grid.TextMatrix(4, 5) = "Roll Number"
        Grid.TextMatrix(4, 6) = "Marks Sheet Date"

        Grid.TextMatrix(4, 7) = "Marks"
        Grid.TextMatrix(4, 8) = "Passing Year"

        Grid.ColAlignment(5) = MSFlexGridLib.AlignmentSettings.flexAlignLeftCenter
        Grid.ColAlignment(6) = MSFlexGridLib.AlignmentSettings.flexAlignLeftCenter
        Grid.ColAlignment(7) = MSFlexGridLib.AlignmentSettings.flexAlignLeftCenter
        Grid.ColAlignment(8) = MSFlexGridLib.AlignmentSettings.flexAlignLeftCenter

        If PartSeqNo = 0 Then
            Exit Sub
        End If

        ' Builds the sort clause; with female-first ticked and sort by name this yields "Order By
        ' Gender, StudentName", and Trim removes the trailing space before the field is appended.
        If chkFemaleFirst.Checked = True Then
            strFld = " Order By Gender,"
        Else
            strFld = " Order By "
        End If

        If rdbReg.Checked = True Then
            strFld = Trim(strFld) & " P_Student.Registration_No"
        Else
            strFld = Trim(strFld) & " StudentName"
        End If

        ' Selects the students enrolled in the current session for this course and part; the
        ' course is passed as a parameter, while the session and part are written into the text.
        Cmd = New OleDbCommand("Select P_Student.Registration_No,StudentName,FatherName From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=" & G__CUR_SESSIONCODE & " And CourseCode=? And Part_Seq_No=" & PartSeqNo & strFld, Cn)
        Cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        Dr = Cmd.ExecuteReader

        i = 5
        Do While Dr.Read
            Grid.TextMatrix(i, 2) = Dr.GetInt64(0)
            Grid.TextMatrix(i, 3) = Dr.GetString(1)
            Grid.TextMatrix(i, 4) = Dr.GetString(2)

            ' Reads the saved record, if there is one, for this student, part and selected
            ' semester, passing the semester combo text as the parameter.
            Cmd1 = New OleDbCommand("Select RollNumber,MarksSheetDate,ObtMarks,PassingYear From P_MarksSheetInfo Where Registration_No=? And Part_Seq_No=" & PartSeqNo & " And SemesterNo=? ", Cn)

            Cmd1.Parameters.Add(New OleDbParameter("@Registration_No", Dr.GetInt64(0)))
            Cmd1.Parameters.Add(New OleDbParameter("@SemesterNo", cmbSemester.Text))

            Dr1 = Cmd1.ExecuteReader

            If Dr1.Read = True Then
                Grid.TextMatrix(i, 5) = Trim(Dr1.GetString(0))
                ' The default date and 0 marks are what SaveData stores for blank cells, so
                ' showing them as blank lets a blank cell survive a save and reload.
                If Dr1.GetDateTime(1) <> dtNull Then
                    Grid.TextMatrix(i, 6) = Format(Dr1.GetDateTime(1), "dd-MMM-yyyy")
                End If

                If Dr1.GetInt16(2) <> 0 Then
                    Grid.TextMatrix(i, 7) = Trim(CStr(Dr1.GetInt16(2)))
                End If


                Grid.TextMatrix(i, 8) = Trim(CStr(Dr1.GetInt16(3)))

            End If

            Cmd1 = Nothing
            Dr1.Close()
            Dr1 = Nothing

            Grid.Rows = Grid.Rows + 1
            i = i + 1
        Loop

        Cmd = Nothing
        Dr = Nothing

        ' With no students there is nothing to edit, so the overlay box is hidden.
        If i = 5 Then
            TxtTemp.Visible = False
        Else
            TxtTemp.Visible = True
        End If

        If Grid.Rows > Grid.FixedRows + 1 Then
            Grid.Rows = Grid.Rows - 1
        End If
        ' Moving to a different cell first makes the final assignment a real change of cell, so
        ' EnterCell places TxtTemp on the first editable cell.
        Grid.Row = Grid.FixedRows - 2
        Grid.Col = Grid.FixedCols - 2
        Grid.Row = Grid.FixedRows
        Grid.Col = Grid.FixedCols
        Cn.Close()
    End Sub


    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub
    ''' <summary>
    ''' Checks permission for the current operation, checks the form has a course, part and
    ''' students, asks for confirmation, then deletes and re-inserts every grid row in one
    ''' transaction.
    ''' </summary>
    Private Sub SaveData()
        ' These checks run before the connection is opened, so a refusal needs no cleanup.
        If Perm.AddNew <> "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new marks sheet info.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Perm.Modify <> "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify marks sheet info.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Perm.Delete <> "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete marks sheet info.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim Cmd As OleDbCommand
        Dim Cn As New OleDbConnection
        Dim i As Integer
        Dim Trans As OleDbTransaction

        Cn.ConnectionString = ConString
        Cn.Open()

        'Trap course code blank
        If Trim(cmbCourseCode.Text) = "" Then
            MsgBox("Course Code Should Not be Blank", MsgBoxStyle.Critical)
            cmbCourseCode.Focus()
            Cn.Close()
            Exit Sub
        End If

        'Trap course part blank
        If Trim(cmbPart.Text) = "" Then
            MsgBox("Course Part Should Not be Blank", MsgBoxStyle.Critical)
            cmbPart.Focus()
            Cn.Close()
            Exit Sub
        End If

        ' The grid counts as empty when there is at most one data row and that row has no
        ' registration number.
        If Grid.Rows <= Grid.FixedRows + 1 And Trim(Grid.TextMatrix(Grid.FixedRows, 2)) = "" Then
            MsgBox("There are no any students in selected course.", MsgBoxStyle.Critical)
            cmbPart.Focus()
            Cn.Close()
            Exit Sub
        End If

        'Check the Permission of user for Add(1)/Modify(2)/Delete(3) and Ask Information from the User to Confirm the Operation
        ShowQuit(ByteOperation)

        ' Only MYQUIT = YES after ShowQuit goes on to write.
        If MYQUIT = YES Then
            Trans = Cn.BeginTransaction
            Try
                If (ByteOperation = GC__ADDNEW Or ByteOperation = GC__MODIFY Or ByteOperation = GC__DELETE) Then
                    ' Each row's record for this part and semester is deleted and, unless deleting,
                    ' re-inserted inside one transaction. Any failure rolls back every row, and i in the
                    ' handler names the row that failed.
                    For i = Grid.FixedRows To Grid.Rows - 1

                        'first need to delete all the record having Registration_No as i have to add them
                        Cmd = New OleDbCommand("Delete From P_MarksSheetInfo Where Registration_No=? And Part_Seq_No=" & PartSeqNo & " And SemesterNo=? ", Cn)
                        ' The registration number comes from the grid text and the semester from
                        ' the combo text, matching the keys FillGrid reads with.
                        Cmd.Parameters.Add(New OleDbParameter("@Registration_No", Grid.TextMatrix(i, 2)))
                        Cmd.Parameters.Add(New OleDbParameter("@SemesterNo", cmbSemester.Text))
                        Cmd.Transaction = Trans
                        Cmd.ExecuteNonQuery()
                        Cmd = Nothing

                        ' A row is re-inserted only if roll number, date or marks holds a value; a
                        ' row with only a passing year is deleted and not written back.
                        If ByteOperation <> GC__DELETE And (Trim(Grid.TextMatrix(i, 5)) <> "" Or Trim(Grid.TextMatrix(i, 6)) <> "" Or (Trim(Grid.TextMatrix(i, 7))) <> "") Then
                            'now insert the new record.
                            Cmd = New OleDbCommand("Insert Into P_MarksSheetInfo (Registration_No,Part_Seq_No,SemesterNo,RollNumber,MarksSheetDate,ObtMarks,PassingYear) Values(?,?,?,?,?,?,?)", Cn)
                            Cmd.Parameters.Add(New OleDbParameter("@Registration_No", Grid.TextMatrix(i, 2)))
                            Cmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
                            Cmd.Parameters.Add(New OleDbParameter("@SemesterNo", cmbSemester.Text))

                            Cmd.Parameters.Add(New OleDbParameter("@RollNumber", Trim(Grid.TextMatrix(i, 5))))
                            If Trim(Grid.TextMatrix(i, 6)) = "" Then
                                ' A blank date is stored as dtNull in dd-MMM-yyyy form, which
                                ' FillGrid turns back into a blank cell.
                                Cmd.Parameters.Add(New OleDbParameter("@MarksSheetDate", Format(dtNull, "dd-MMM-yyyy")))
                            Else
                                Cmd.Parameters.Add(New OleDbParameter("@MarksSheetDate", Trim(Grid.TextMatrix(i, 6))))
                            End If


                            If Trim(Grid.TextMatrix(i, 7)) = "" Then
                                ' Blank marks are stored as 0, which FillGrid also shows as blank.
                                Cmd.Parameters.Add(New OleDbParameter("@ObtMarks", 0))
                            Else
                                Cmd.Parameters.Add(New OleDbParameter("@ObtMarks", Trim(Grid.TextMatrix(i, 7))))
                            End If

                            ' The passing year is sent as trimmed text even when it is blank.
                            Cmd.Parameters.Add(New OleDbParameter("@PassingYear", Trim(Grid.TextMatrix(i, 8))))

                            Cmd.Transaction = Trans
                            Cmd.ExecuteNonQuery()
                            Cmd = Nothing
                        End If

                    Next
                End If

                'Update the transaction and thereby close it
                Trans.Commit()
                Cn.Close()

            Catch ex As Exception
                MsgBox(ex.Message)

                MsgBox("Database Updation Error For Registration No: " & Trim(Grid.TextMatrix(i, 2)) & ". Transaction Not Saved.", MsgBoxStyle.Critical)

                ' Rollback also undoes the deletes already done, so every row keeps its earlier
                ' record.
                Trans.Rollback()
                Cn.Close()

            End Try

        End If
        ' After a delete, done or not confirmed, the form goes back to modify mode.
        If ByteOperation = GC__DELETE Then
            ByteOperation = GC__MODIFY
        End If
        Cn.Close()
    End Sub
    Private Sub MoveUp()
        ' Stops at the first data row, so the header row never takes the editor.
        If Grid.Row > Grid.FixedRows Then
            Grid.Row = Grid.Row - 1
        End If
    End Sub
    ''' <summary>
    ''' Setting Grid.Row fires EnterCell, which loads the new cell's text into TxtTemp; any carried
    ''' value set after that replaces it, and TextChanged stores it in the cell.
    ''' </summary>
    Private Sub MoveDown()
        If Grid.Row < Grid.Rows - 1 Then
            Grid.Row = Grid.Row + 1
            ' With carry ticked, a blank cell in columns 5-8 takes the value from the row above;
            ' for example, if the row above has marks 450 and this row is blank, TxtTemp and the
            ' cell both become 450.
            If chkCarry.Checked = True And Grid.Row > Grid.FixedRows And Grid.Col = 5 And Trim(Grid.TextMatrix(Grid.Row, Grid.Col)) = "" Then
                TxtTemp.Text = Trim(Grid.TextMatrix(Grid.Row - 1, Grid.Col))
            End If

            If chkCarry.Checked = True And Grid.Row > Grid.FixedRows And Grid.Col = 6 And Trim(Grid.TextMatrix(Grid.Row, Grid.Col)) = "" Then
                TxtTemp.Text = Trim(Grid.TextMatrix(Grid.Row - 1, Grid.Col))
            End If

            If chkCarry.Checked = True And Grid.Row > Grid.FixedRows And Grid.Col = 7 And Trim(Grid.TextMatrix(Grid.Row, Grid.Col)) = "" Then
                TxtTemp.Text = Trim(Grid.TextMatrix(Grid.Row - 1, Grid.Col))
            End If

            If chkCarry.Checked = True And Grid.Row > Grid.FixedRows And Grid.Col = 8 And Trim(Grid.TextMatrix(Grid.Row, Grid.Col)) = "" Then
                TxtTemp.Text = Trim(Grid.TextMatrix(Grid.Row - 1, Grid.Col))
            End If

        End If
    End Sub
    Private Sub MoveLeft()
        If Grid.Col > Grid.FixedCols Then
            Grid.Col = Grid.Col - 1
        End If
    End Sub
    Private Sub MoveRight()
        ' Column 8, passing year, is the rightmost cell the editor can reach.
        If Grid.Col < Grid.Cols - 1 Then
            Grid.Col = Grid.Col + 1
        End If
    End Sub
    ''' <summary>
    ''' Cell positions are in twips, and 15 twips make one pixel at 96 DPI; for example, a CellLeft
    ''' of 3000 places the box 200 pixels inside the grid.
    ''' </summary>
    Private Sub SetText()
        TxtTemp.Top = Grid.Top + (Grid.CellTop / 15)
        TxtTemp.Left = Grid.Left + (Grid.CellLeft / 15)
        TxtTemp.Width = Grid.CellWidth / 15
        TxtTemp.Height = Grid.CellHeight / 15
        TxtTemp.BringToFront()
    End Sub
    ''' <summary>
    ''' Moves the editor over the entered cell and shows that cell's text, which drives all later
    ''' edits.
    ''' </summary>
    Private Sub Grid_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid.EnterCell
        SetText()
        TxtTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        TxtTemp.Text = Grid.TextMatrix(Grid.Row, Grid.Col)
    End Sub
    ''' <summary>
    ''' While the old cell is still current, a date the user typed is rewritten as day-abbreviated
    ''' month-year, and text CDate cannot read becomes blank; TextChanged copies either result into
    ''' the cell.
    ''' </summary>
    Private Sub Grid_LeaveCell(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid.LeaveCell
        If Grid.Col = 6 Then
            Try
                TxtTemp.Text = Format(CDate(Grid.TextMatrix(Grid.Row, Grid.Col)), "dd-MMM-yyyy")
            Catch ex As Exception
                TxtTemp.Text = ""

            End Try
        End If

    End Sub

    Private Sub TxtTemp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTemp.TextChanged
        ' The grid always holds the latest typed text, and SaveData reads only from the grid.
        Grid.TextMatrix(Grid.Row, Grid.Col) = TxtTemp.Text
    End Sub
    Private Sub TxtTemp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTemp.KeyPress
        Dim KeyAscii As Short

        KeyAscii = Asc(e.KeyChar)
        ' Escape is left for the form's KeyPress handler, which closes the form.
        If KeyAscii = Keys.Escape Then
            Exit Sub
        End If

        If Grid.Col = 7 Then
            ' In the marks column, GetDigit may change KeyAscii; a result of 0 cancels the key.
            GetDigit(TxtTemp.Text, KeyAscii, Mode.Unsignedint)
        End If

        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

        ' Once typing starts the sort options are locked, because re-sorting reloads the grid and
        ' drops edits; FillGrid unlocks them.
        grpSort.Enabled = False

    End Sub
    Private Sub TxtTemp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTemp.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000

        ' Enter and Down both go through MoveDown, so the carry option applies to either key.
        If KeyCode = System.Windows.Forms.Keys.Enter Then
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
