' Builds a nominal roll in DGrid for the selected course and semester. Leaving the registration
' box fills lstSubject with that student's chosen subjects, and adding copies the student's
' details, roll number and picked subject into a grid row keyed by the registration number in
' column 4. Column 3 holds a 1-based serial that adds, deletes and sorts rewrite. The grid has ten
' fixed columns followed by one checkbox column per paper; SetDGreed builds that layout from
' txtNoCP, and txtNoCP_LostFocus later grows or shrinks it, with TotNoOfPapers tracking the
' current count.
Partial Public Class frmNominalRollEmprove
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists only subjects whose codes appear in P_SubjectsChoosen for this registration, part and
    ''' semester, in the course's SeqNo order; a blank box leaves the list untouched.
    ''' </summary>
    Private Sub txtRegNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRegNumber.LostFocus
        If Trim(txtRegNumber.Text) <> "" Then
            Dim Con As Object = New OleDb.OleDbConnection
            Con.ConnectionString = ConString
            Con.Open()
            Dim cmd As New OleDb.OleDbCommand("Select SubjectName,SeqNo From P_Course_Subject Where CourseCode=? And Part_Seq_No=? And SubjectCode In (Select SubjectCode From P_SubjectsChoosen Where Registration_No=? And Part_Seq_No=? And SemesterNo=?) Order By SeqNo", Con)
            ' OleDb binds ? placeholders by position, so these five parameters must be added in
            ' SQL order; PartCSeqNo is added twice for its two uses.
            cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            cmd.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartCSeqNo))
            cmd.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", txtRegNumber.Text))
            cmd.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartCSeqNo))
            cmd.Parameters.Add(New OleDb.OleDbParameter("@SemesterNo", cmbSemester.Text))
            Dim rs As OleDb.OleDbDataReader = cmd.ExecuteReader
            ' Cleared just before reading, so a registration with no chosen subjects ends with an
            ' empty list.
            lstSubject.Items.Clear()
            Do While rs.Read
                lstSubject.Items.Add(Trim(rs.GetString(0)))
            Loop
            cmd = Nothing
            rs = Nothing
            Con.Close()
        End If
    End Sub

    ''' <summary>
    ''' Acts only when both a registration number and a selected subject are present, and only if
    ''' the student exists in P_Student under the chosen course.
    ''' </summary>
    Private Sub cmdAddToList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddToList.Click
        If Trim(txtRegNumber.Text) <> "" And Trim(lstSubject.Text) <> "" Then
            Dim Con As Object = New OleDb.OleDbConnection
            Con.ConnectionString = ConString
            Con.Open()
            Try
            Dim cmd As New OleDb.OleDbCommand("Select StudentName,FatherName,MotherName,Enrollment_No,Gender,Category From P_Student Where CourseCode=? And Registration_No=?", Con)
            cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            cmd.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", txtRegNumber.Text))
            Dim rs As OleDb.OleDbDataReader = cmd.ExecuteReader
            If rs.Read Then
                Dim l As Integer = 0
                ' Searches column 4 for this registration so that adding the same student again
                ' overwrites their row instead of duplicating it.
                For l = 0 To DGrid.RowCount - 1
                    If Trim(DGrid.Item(4, l).Value) = Trim(txtRegNumber.Text) Then
                        Exit For
                    End If
                Next
                ' Without an Exit For, l ends equal to RowCount; with 3 rows, l is 3, one row is
                ' appended, and l is set to 3, that new row's index.
                If l >= DGrid.RowCount Then
                    DGrid.RowCount = DGrid.RowCount + 1
                    l = DGrid.RowCount - 1
                End If
                ' Reader ordinals follow the SELECT list, so columns 0–2 get Gender, Category and
                ' MotherName, and columns 5–7 get StudentName, FatherName and Enrollment_No.
                DGrid.Item(0, l).Value = rs.GetString(4)
                DGrid.Item(1, l).Value = rs.GetString(5)
                DGrid.Item(2, l).Value = rs.GetString(2)
                DGrid.Item(3, l).Value = l + 1
                DGrid.Item(4, l).Value = txtRegNumber.Text
                DGrid.Item(5, l).Value = rs.GetString(0)
                DGrid.Item(6, l).Value = rs.GetString(1)
                DGrid.Item(7, l).Value = rs.GetString(3)
                ' Column 8 holds the roll number that rdbRoll sorts on.
                DGrid.Item(8, l).Value = getRollNoOfStudent(txtRegNumber.Text, PartCSeqNo, 0)
                DGrid.Item(9, l).Value = Trim(lstSubject.Text)
            Else
                MsgBox("Students Does Not Belongs To The Selected Course", MsgBoxStyle.Critical)
            End If
            cmd = Nothing
            rs = Nothing
            Finally
            Con.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Removes only the first row matching the registration box, then renumbers; deleting the
    ''' second of three rows leaves serials 1 and 2.
    ''' </summary>
    Private Sub cmdDelFromList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelFromList.Click
        Dim l As Integer = 0
        For l = 0 To DGrid.RowCount - 1
            If Trim(DGrid.Item(4, l).Value) = Trim(txtRegNumber.Text) Then
                DGrid.Rows.RemoveAt(l)
                Exit For
            End If
        Next
        For l = 0 To DGrid.RowCount - 1
            DGrid.Item(3, l).Value = l + 1
        Next
    End Sub

    ''' <summary>
    ''' Sorting reorders rows, so the serial column is rewritten to follow the new order.
    ''' </summary>
    Private Sub SortDGrid(ByVal ColNo As Integer)
        DGrid.Sort(DGrid.Columns(ColNo), System.ComponentModel.ListSortDirection.Ascending)
        Dim l As Integer
        For l = 0 To DGrid.RowCount - 1 Step 1
            DGrid.Item(3, l).Value = l + 1
        Next
    End Sub
    ''' <summary>
    ''' CheckedChanged also fires when a radio is unchecked, so only the newly checked one sorts;
    ''' column 5 is the student name.
    ''' </summary>
    Private Sub rdbStudName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbStudName.CheckedChanged
        If rdbStudName.Checked = True And DGrid.RowCount > 0 Then
            SortDGrid(5)
        End If
    End Sub

    Private Sub rdbEnrollment_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbEnrollment.CheckedChanged
        If rdbEnrollment.Checked = True And DGrid.RowCount > 0 Then
            SortDGrid(7)
        End If
    End Sub

    Private Sub rdbRoll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbRoll.CheckedChanged
        If rdbRoll.Checked = True And DGrid.RowCount > 0 Then
            SortDGrid(8)
        End If
    End Sub

    ''' <summary>
    ''' Also covers sorts started by clicking a column header.
    ''' </summary>
    Private Sub DGrid_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGrid.Sorted
        Dim k As Integer
        For k = 0 To DGrid.RowCount - 1
            DGrid.Item(3, k).Value = k + 1
        Next
    End Sub

    Private Sub txtNoCP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNoCP.KeyPress
        ' If GetDigit leaves KeyAscii at 0 the key is swallowed; otherwise the possibly changed
        ' character is written back.
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Call GetDigit(txtNoCP.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub txtNoCP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNoCP.LostFocus
        ' p is the change in paper count: TotNoOfPapers 4 and a box of 6 give p = 2, adding Paper5
        ' and Paper6, while a box of 3 gives p = -1.
        Dim p As Integer = Val(txtNoCP.Text) - TotNoOfPapers
        If p <> 0 Then
            If p > 0 Then
                Dim j As Integer
                For j = 1 To p Step 1
                    DGrid.Columns.Add(New System.Windows.Forms.DataGridViewCheckBoxColumn)
                    DGrid.Columns(DGrid.ColumnCount - 1).Name = "Paper" + Trim(TotNoOfPapers + j)
                    DGrid.Columns(DGrid.ColumnCount - 1).HeaderText = "Paper-" + Trim(TotNoOfPapers + j)
                Next
            Else
                ' Lowering ColumnCount drops columns from the end, which are the highest-numbered
                ' paper columns.
                DGrid.ColumnCount = DGrid.ColumnCount + p
            End If
            TotNoOfPapers = Val(txtNoCP.Text)
        End If
    End Sub

    ''' <summary>
    ''' Resets to ten text columns and no rows, then appends checkbox columns Paper1 to PaperN.
    ''' </summary>
    Private Sub SetDGreed()
        TotNoOfPapers = txtNoCP.Text
        DGrid.ColumnCount = 10
        DGrid.RowCount = 0
        Dim i As Integer = 0
        For i = 1 To TotNoOfPapers Step 1
            DGrid.Columns.Add(New System.Windows.Forms.DataGridViewCheckBoxColumn)
            DGrid.Columns(DGrid.ColumnCount - 1).Name = "Paper" + Trim(i)
            DGrid.Columns(DGrid.ColumnCount - 1).HeaderText = "Paper-" + Trim(i)
        Next
    End Sub
End Class
