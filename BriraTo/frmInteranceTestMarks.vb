' Loads the entrance-test marks of every candidate who submitted a form for the chosen course in
' the current session into a grid, lets the user type marks into it, and writes them back to
' P_FormSale. A floating text box (TxtTemp) is laid over the current grid cell: EnterCell moves it
' and copies the cell text in, and TextChanged copies edits straight back, so the grid always
' holds the latest values. SaveData then walks every data row inside one transaction. ExamSeqId is
' a load guard: it stays 0 until Load has finished, so the sort radio buttons do not reload the
' grid during start-up. Export to Excel reads only the grid, not the database.
Imports System.Data.OleDb
Public Class frmInteranceTestMarks
    ''' <summary>
    ''' Holds the pending action (GC__ADDNEW, GC__MODIFY or GC__DELETE); SaveData reads it to pick
    ''' between writing typed marks and clearing them.
    ''' </summary>
    Public ByteOperation As Byte
    ''' <summary>
    ''' Permission flags for this screen: Display gates FillGrid, AddNew and Delete gate SaveData,
    ''' Print gates the Excel export.
    ''' </summary>
    Private Perm As New PermissionOnCCC(651)
    Private ExamSeqId As Int64
    Private PartSeqNo As Byte
    Private byteSessionCode As Byte
    Private Sub frmInteranceTestMarks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim MyConnection As New OleDbConnection
        MyConnection.ConnectionString = ConString
        MyConnection.Open()

        Me.MdiParent = MDIParent1
        PartSeqNo = 1
        ExamSeqId = 0

        lblSession.Text = G__CUR_SESSIONDESC
        byteSessionCode = G__CUR_SESSIONCODE
        ' Only courses that are active and flagged for a test exam are offered.
        Dim Mycommand As New OleDbCommand("Select P_Course.CourseCode From P_Course,P_TestCounselingSetting Where P_Course.CourseCode = P_TestCounselingSetting.CourseCode And IsTestExam='Y' And Active='Y'", MyConnection)
        Dim Myread As OleDbDataReader
        Myread = Mycommand.ExecuteReader
        While Myread.Read
            cmbCourseCode.Items.Add(Trim(Myread.GetString(0)))

        End While
        Mycommand = Nothing
        Myread = Nothing

        MyConnection.Close()

        FillGrid()
        ' Set only after the first FillGrid, so the radio-button handlers skip reloading while the
        ' form is still loading.
        ExamSeqId = 1
    End Sub
    Private Sub frmInteranceTestMarks_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = Keys.Escape Then
            ExitPoint()
        ElseIf KeyAscii = Keys.Enter And Me.ActiveControl.Name <> TxtTemp.Name Then
            SendKeys.Send("{TAB}")

        End If
        ' Writes back the possibly altered key; a key code left at 0 is marked handled so the
        ' character is dropped.
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub frmInteranceTestMarks_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = e.KeyCode
        ' Integer-dividing KeyData by &H10000 leaves the modifier bits: Shift gives 1, Control 2,
        ' Alt 4. Ctrl+S gives 2 and saves, while Ctrl+Shift+S gives 3 and is ignored.
        Dim Shift As Short = e.KeyData \ &H10000
        If KeyCode = Asc("S") And Shift = 2 Then
            'Ctrl+S Save
            SaveData()
        ElseIf (KeyCode = Asc("D") And Shift = 2) And ByteOperation <> GC__ADDNEW Then
            'Ctrl+D Delete
            ByteOperation = GC__DELETE
            SaveData()
        End If
    End Sub
    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim MyConnection As New OleDbConnection
        MyConnection.ConnectionString = ConString
        MyConnection.Open()

        Dim Mycommand As OleDbCommand

        Mycommand = New OleDbCommand("Select Course_Desc From P_Course Where CourseCode=?", MyConnection)
        Mycommand.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        ' Trim turns the scalar into a string, so a course code with no row gives an empty name
        ' instead of an error.
        txtCourseName.Text = Trim(Mycommand.ExecuteScalar)

        Mycommand = Nothing
        MyConnection.Close()

        ' Reloads the candidate list for the newly chosen course.
        FillGrid()

    End Sub
    Private Sub ExitPoint()
        Me.Close()

    End Sub
    Private Sub rdbReg_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbFormNo.CheckedChanged
        ' Skipped during Load, where ExamSeqId is still 0; afterwards any change of sort order
        ' reloads the grid.
        If ExamSeqId = 0 Then
            Exit Sub

        End If
        FillGrid()
    End Sub
    Private Sub rdbEnrollment_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbRollNo.CheckedChanged
        If ExamSeqId = 0 Then
            Exit Sub

        End If
        FillGrid()
    End Sub
    Private Sub rdbStudName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbStudName.CheckedChanged
        If ExamSeqId = 0 Then
            Exit Sub

        End If
        FillGrid()
    End Sub
    Private Sub FillGrid()
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display marks.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            Exit Sub

        End If

        Dim MyConnection As New OleDbConnection
        MyConnection.ConnectionString = ConString
        MyConnection.open()
        Dim Myread As OleDbDataReader
        Dim Mycommand As OleDbCommand
        Dim ChkRnk As Integer
        Dim Cnt As Integer
        Dim SortStr As String = ""

        ' Grid layout: rows 0 to 3 are hidden, row 4 is the header and data starts at row 5.
        ' Hidden columns 0 and 1 keep the form-number prefix and number that SaveData uses as the
        ' row key; column 2 is hidden and left empty; column 9 holds the editable marks.
        Grid.Clear()
        TxtTemp.Text = ""
        grpSort.Enabled = True
        ' Starts with one spare row after the header; every record read fills that spare row and
        ' adds a new one.
        Grid.Rows = 6

        Grid.Cols = 10
        Grid.set_RowHeight(0, (0))
        Grid.set_RowHeight(1, (0))
        Grid.set_RowHeight(2, (0))
        Grid.set_RowHeight(3, (0))
        Grid.set_ColWidth(0, 0)
        Grid.set_ColWidth(1, 0)
        Grid.set_ColWidth(2, 0)
        Grid.set_ColWidth(3, 1000)
        Grid.set_ColWidth(4, 1000)
        Grid.set_ColWidth(5, 2000)
        Grid.set_ColWidth(6, 1200)
        Grid.set_ColWidth(7, 3500)
        Grid.set_ColWidth(8, 3500)

        Grid.set_TextMatrix(4, 3, "Gender")
        Grid.set_TextMatrix(4, 4, "Category")
        Grid.set_TextMatrix(4, 5, "Form Number")
        Grid.set_TextMatrix(4, 6, "Roll Number")
        Grid.set_TextMatrix(4, 7, "Candidate's Name")
        Grid.set_TextMatrix(4, 8, "Father's Name")
        Grid.set_TextMatrix(4, 9, "Obt. Marks")
        With Grid
            .set_ColAlignment(9, 3)
        End With
        Cnt = 0
        lblTot.Text = Cnt
        ' With no course chosen the grid keeps only its header, the total shows 0, and no query is
        ' run.
        If Trim(cmbCourseCode.Text) = "" Then
            MyConnection.Close()
            Exit Sub

        End If
        If rdbFormNo.Checked = True Then
            SortStr = " Order By Form_No"
        ElseIf rdbRollNo.Checked = True Then
            SortStr = " Order By RollNo"
        Else
            SortStr = " Order By CandidateName"
        End If

        ' Session code and part number are joined into the SQL as numbers; only the course code
        ' goes through a positional OleDb parameter.
        Mycommand = New OleDbCommand("Select FormNoPrefix,Form_No,RollNo,CandidateName,FatherName,TestMarks,Gender,Category From P_FormSale Where SessionCode=" & byteSessionCode & " And FormSubmitted='Y' And CourseCode=? And Part_Seq_No=" & PartSeqNo & SortStr, MyConnection)
        Mycommand.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        Myread = Mycommand.ExecuteReader

        ChkRnk = 5

        While Myread.Read
            Grid.set_TextMatrix(ChkRnk, 0, Trim(Myread.GetString(0))) 'prefix
            Grid.set_TextMatrix(ChkRnk, 1, Myread.GetInt64(1))

            Grid.set_TextMatrix(ChkRnk, 3, Trim(Myread.GetString(6))) 'gender
            Grid.set_TextMatrix(ChkRnk, 4, Trim(Myread.GetString(7))) 'category
            ' Visible form number is the prefix joined to the number, such as prefix "A" and
            ' number 102 shown as A102.
            Grid.set_TextMatrix(ChkRnk, 5, Trim(Myread.GetString(0)) & Myread.GetInt64(1))
            Grid.set_TextMatrix(ChkRnk, 6, Myread.GetInt64(2))
            Grid.set_TextMatrix(ChkRnk, 7, Myread.GetString(3))
            Grid.set_TextMatrix(ChkRnk, 8, Myread.GetString(4))
            ' Stored sentinels map to display text: G__MARKS_NUL shows as a blank cell and
            ' G__MARKS_ABS as "A". SaveData maps them back the same way.
            If Myread.GetInt16(5) = G__MARKS_NUL Then
                Grid.set_TextMatrix(ChkRnk, 9, "")
            ElseIf Myread.GetInt16(5) = G__MARKS_ABS Then
                Grid.set_TextMatrix(ChkRnk, 9, "A")
            Else
                Grid.set_TextMatrix(ChkRnk, 9, Myread.GetInt16(5))
            End If

            Grid.Rows = Grid.Rows + 1
            ChkRnk += 1
            Cnt += 1
        End While

        Mycommand = Nothing
        Myread = Nothing
        ' Removes the spare row left after the last record. For 3 records Rows goes from 6 to 9,
        ' then back to 8, so data fills rows 5 to 7. With none, one blank row 5 stays.
        If ChkRnk > 5 Then
            Grid.Rows = Grid.Rows - 1
        End If
        ' Moves the current cell away and then back to the first data cell, so the selection
        ' changes and EnterCell places the overlay box there.
        Grid.Row = Grid.FixedRows - 2
        Grid.Col = Grid.FixedCols - 2
        Grid.Row = Grid.FixedRows
        Grid.Col = Grid.FixedCols
        TxtTemp.Visible = True

        lblTot.Text = Cnt
        MyConnection.Close()
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub
    Private Sub cmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDel.Click
        ByteOperation = GC__DELETE
        SaveData()
    End Sub
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub
    Private Sub SaveData()
        Dim RowCnt As Integer
        Dim CC As Integer

        ' Add and delete rights are checked before anything is opened; a refused delete falls back
        ' to modify mode.
        If Perm.AddNew <> "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add marks.", MsgBoxStyle.Information)
            Exit Sub

        End If
        If Perm.Delete <> "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete marks.", MsgBoxStyle.Information)
            ByteOperation = GC__MODIFY
            Exit Sub
        End If
        Dim MyConnection As New OleDbConnection
        MyConnection.ConnectionString = ConString
        MyConnection.Open()
        Dim Mycommand As OleDbCommand
        Dim MyTrans As OleDbTransaction

        If Trim(cmbCourseCode.Text) = "" Then
            MsgBox("Course Code Should Not be Blank", MsgBoxStyle.Critical)
            cmbCourseCode.Focus()
            MyConnection.Close()
            Exit Sub

        End If
        ' A grid with only its single blank row after the header counts as having no candidates.
        If Grid.Rows <= Grid.FixedRows + 1 And Trim(Grid.get_TextMatrix(Grid.FixedRows, 5)) = "" Then
            MsgBox("There are no any candidates in selected course.", MsgBoxStyle.Critical)
            cmbCourseCode.Focus()
            MyConnection.Close()
            Exit Sub
        End If
        ' Only when ShowQuit leaves MYQUIT equal to YES does the update run; otherwise the
        ' connection is closed here.
        ShowQuit(ByteOperation)
        If MYQUIT <> YES Then MyConnection.Close()
        If MYQUIT = YES Then
            MyTrans = MyConnection.BeginTransaction
            Try

                If ByteOperation = GC__ADDNEW Or ByteOperation = GC__MODIFY Then
                    RowCnt = Grid.FixedRows
                    ' Every row from the first data row to the end is written, whether or not it
                    ' was edited.
                    While RowCnt < Grid.Rows


                        ' CC is never assigned and stays 0, so this tests the hidden prefix in
                        ' column 0; rows with a blank prefix, such as the blank row of an empty
                        ' list, are skipped.
                        If Trim(Grid.get_TextMatrix(RowCnt, CC)) <> "" Then
                            Mycommand = New OleDbCommand("Update P_FormSale Set TestMarks=? Where FormNoPrefix=? And Form_No=? And SessionCode=" & byteSessionCode & "", MyConnection)
                            If Trim(Grid.get_TextMatrix(RowCnt, 9)) = "" Then
                                Mycommand.Parameters.Add(New OleDbParameter("@TestMarks", G__MARKS_NUL))

                            ElseIf UCase(Trim(Grid.get_TextMatrix(RowCnt, 9))) = "A" Then
                                Mycommand.Parameters.Add(New OleDbParameter("@TestMarks", G__MARKS_ABS))

                            Else
                                ' Val reads the leading number and CShort rounds it, so "45.5" is
                                ' stored as 46 and "12x" as 12. A value beyond the Short range
                                ' throws, which rolls back the whole transaction.
                                Mycommand.Parameters.Add(New OleDbParameter("@TestMarks", CShort(Val(Grid.get_TextMatrix(RowCnt, 9)))))

                            End If

                            ' OleDb matches ? placeholders by position, so these parameters must
                            ' be added in the same order as the SQL: marks, prefix, form number.
                            Mycommand.Parameters.Add(New OleDbParameter("@FormNoPrefix", Trim(Grid.get_TextMatrix(RowCnt, 0))))
                            Mycommand.Parameters.Add(New OleDbParameter("@Form_No", Grid.get_TextMatrix(RowCnt, 1)))
                            Mycommand.Transaction = MyTrans
                            Mycommand.ExecuteNonQuery()
                        End If
                        RowCnt = RowCnt + 1
                    End While
                ElseIf ByteOperation = GC__DELETE Then

                    ' Deleting does not remove rows; it resets every listed candidate's marks to
                    ' the G__MARKS_NUL sentinel.
                    RowCnt = Grid.FixedRows
                    While RowCnt < Grid.Rows


                        If Trim(Grid.get_TextMatrix(RowCnt, CC)) <> "" Then

                            Mycommand = New OleDbCommand("Update P_FormSale Set TestMarks=? Where FormNoPrefix=? And Form_No=? And SessionCode=" & byteSessionCode & "", MyConnection)
                            Mycommand.Parameters.Add(New OleDbParameter("@TestMarks", G__MARKS_NUL))
                            Mycommand.Parameters.Add(New OleDbParameter("@FormNoPrefix", Trim(Grid.get_TextMatrix(RowCnt, 0))))
                            Mycommand.Parameters.Add(New OleDbParameter("@Form_No", Grid.get_TextMatrix(RowCnt, 1)))
                            Mycommand.Transaction = MyTrans
                            Mycommand.ExecuteNonQuery()
                        End If
                        RowCnt = RowCnt + 1
                    End While
                End If
                ' Commits all row updates together; any failure in the loop lands in the Catch and
                ' rolls every row back.
                MyTrans.Commit()
                MyConnection.Close()

            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                MyTrans.Rollback()
                MyConnection.Close()

            End Try
            ' Runs after both a commit and a rollback: the form closes and then
            ' ShowInteranceTestMarksEntry is called with GC__ADDNEW.
            Me.Close()
            ShowInteranceTestMarksEntry(GC__ADDNEW)
        ElseIf ByteOperation = GC__DELETE Then
            ' When the delete was declined, the form returns to modify mode.
            ByteOperation = GC__MODIFY
            Exit Sub

        End If
    End Sub
    Private Sub MoveUp()
        ' Up stops at the first data row, so the header row cannot be edited.
        If Grid.Row <= Grid.FixedRows Then

        Else
            Grid.Row = Grid.Row - 1
        End If
    End Sub
    Private Sub MoveDown()
        ' Down stops at the last row, which FillGrid leaves as the last data row.
        If Grid.Row >= Grid.Rows - 1 Then
        Else
            Grid.Row = Grid.Row + 1

        End If
    End Sub
    Private Sub MoveLeft()
        ' Left stops at the first non-fixed column.
        If Grid.Col <= Grid.FixedCols Then

        Else
            Grid.Col = Grid.Col - 1
        End If
    End Sub
    Private Sub MoveRight()
        ' Right movement stops once the column reaches Cols - 2.
        If Grid.Col >= Grid.Cols - 2 Then
        Else
            Grid.Col = Grid.Col + 1
        End If
    End Sub
    Private Sub SetText()
        ' Cell positions come in twips; dividing by 15 converts them to pixels at the usual 15
        ' twips per pixel, so the box covers the current cell exactly.
        TxtTemp.Top = Grid.Top + Grid.CellTop / 15
        TxtTemp.Left = Grid.Left + Grid.CellLeft / 15
        TxtTemp.Width = Grid.CellWidth / 15
        TxtTemp.Height = Grid.CellHeight / 15
        TxtTemp.BringToFront()

    End Sub
    Private Sub Grid_EnterCell(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Grid.EnterCell
        SetText()
        TxtTemp.TextAlign = HorizontalAlignment.Center
        ' Loading the cell text into the box also raises TextChanged, which writes the same value
        ' back unchanged.
        TxtTemp.Text = Grid.get_TextMatrix(Grid.Row, Grid.Col)
    End Sub
    Private Sub TxtTemp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTemp.TextChanged
        ' Every keystroke is written straight into the grid cell, so SaveData reads the grid
        ' rather than the box.
        Grid.set_TextMatrix(Grid.Row, Grid.Col, TxtTemp.Text)
    End Sub

    Private Sub TxtTemp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTemp.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = Keys.Escape Then
            Exit Sub

        End If

        ' GetDigitForMarks receives the key code; when it leaves the code at 0 the key is
        ' swallowed below.
        GetDigitForMarks(TxtTemp.Text, KeyAscii, Mode.SignedFloat)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
        ' After typing starts, the sort buttons are disabled, because a re-sort calls FillGrid and
        ' would reload from the database, losing unsaved marks. FillGrid enables them again.
        grpSort.Enabled = False
    End Sub

    Private Sub TxtTemp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTemp.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000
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
    Private Sub cmdSendToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSendToExcel.Click
        If Perm.Print <> "Y" Then
            MsgBox("You are not authorised to print the marks.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim xlsApplication As New Excel.Application

        Dim Cnt As Long
        Dim Rw As Long
        Dim FC As Long
        xlsApplication.Caption = "Marks List"
        xlsApplication.Workbooks.Add()
        ' 65 is the character code of "A"; column letters are built with Chr, so the sheet can
        ' only use single-letter columns A to Z.
        FC = 65

        ' Columns A and B get fixed widths for gender and category. From C on, widths come from
        ' grid columns 5 to 9 at one hundredth of their grid width, so form number, width 2000,
        ' becomes 20.
        xlsApplication.Cells.Range(Trim(Chr(FC)) & "4").ColumnWidth = 10
        xlsApplication.Cells.Range(Trim(Chr(FC + 1)) & "4").ColumnWidth = 20
        FC = FC + 2
        Cnt = 5
        While Cnt < Grid.Cols
            xlsApplication.Cells.Range(Trim(Chr(FC)) & "4").ColumnWidth = CInt(Grid.get_ColWidth(Cnt) / 100)
            FC = FC + 1
            Cnt += 1
        End While
        ' After the width loop FC points one past the last column; stepping back gives G, matching
        ' the seven exported grid columns 3 to 9.
        FC = FC - 1
        xlsApplication.Cells.Range("A1:" & Trim(Chr(FC)) & "1").Merge()
        xlsApplication.Cells.Range("A1").Value = G__COMPANYNAME
        xlsApplication.Cells.Range("A1:" & Trim(Chr(FC)) & "1").Font.Size = 14
        xlsApplication.Cells.Range("A1:" & Trim(Chr(FC)) & "1").Font.Bold = True
        xlsApplication.Cells.Range("A1:" & Trim(Chr(FC)) & "1").HorizontalAlignment = 3

        xlsApplication.Cells.Range("A2:" & Trim(Chr(FC)) & "2").Merge()
        xlsApplication.Cells.Range("A2").Value = "Session : " & lblSession.Text

        xlsApplication.Cells.Range("A2:" & Trim(Chr(FC)) & "2").Font.Size = 14
        xlsApplication.Cells.Range("A2:" & Trim(Chr(FC)) & "2").Font.Bold = True
        xlsApplication.Cells.Range("A2:" & Trim(Chr(FC)) & "2").HorizontalAlignment = 3

        xlsApplication.Cells.Range("A3:" & Trim(Chr(FC)) & "3").Merge()
        xlsApplication.Cells.Range("A3").Value = Trim(txtCourseName.Text) & " "

        xlsApplication.Cells.Range("A3:" & Trim(Chr(FC)) & "3").Font.Size = 14
        xlsApplication.Cells.Range("A3:" & Trim(Chr(FC)) & "3").Font.Bold = True
        xlsApplication.Cells.Range("A3:" & Trim(Chr(FC)) & "3").HorizontalAlignment = 3

        xlsApplication.Cells.Range("A4:" & Trim(Chr(FC)) & "4").Merge()
        xlsApplication.Cells.Range("A4").Value = "Marks List of Interance Test"

        xlsApplication.Cells.Range("A4:" & Trim(Chr(FC)) & "4").Font.Size = 14
        xlsApplication.Cells.Range("A4:" & Trim(Chr(FC)) & "4").Font.Bold = True
        xlsApplication.Cells.Range("A4:" & Trim(Chr(FC)) & "4").HorizontalAlignment = 3



        xlsApplication.Cells.Range("A5:" & Trim(Chr(FC)) & "5").Font.Size = 10
        xlsApplication.Cells.Range("A5:" & Trim(Chr(FC)) & "5").Font.Bold = True

        ' Grid row 4, the header, becomes sheet row 5, bold from the line above; data rows follow
        ' from sheet row 6.
        Rw = 5

        ' Hidden grid rows 0 to 3 and hidden columns 0 to 2 are skipped, so the sheet gets only
        ' the visible columns.
        For Cnt = 4 To Grid.Rows - 1
            FC = 65


            For Col As Long = 3 To Grid.Cols - 1
                xlsApplication.Cells.Range(Trim(Chr(FC)) & Trim(Rw)).Value = Trim(Grid.get_TextMatrix(Cnt, Col))
                FC = FC + 1
            Next
            Rw = Rw + 1
        Next

        ' The total line is written one row below the table, leaving a blank row between them.
        xlsApplication.Cells.Range("A" & Trim(Rw + 1)).Value = Trim(Label3.Text) & " " & Trim(lblTot.Text)
        xlsApplication.Cells.Range("A" & Trim(Rw + 1)).Font.Size = 11
        xlsApplication.Cells.Range("A" & Trim(Rw + 1)).Font.Bold = True
        ' Rw is stepped back to the last data row and FC from H back to G, so borders cover the
        ' header and data only.
        Rw = Rw - 1
        FC = FC - 1


        xlsApplication.Cells.Range("A5:" & Trim(Chr(FC)) & Trim(Rw)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
        xlsApplication.Visible = True

    End Sub
End Class
