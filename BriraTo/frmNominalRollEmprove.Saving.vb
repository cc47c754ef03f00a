' Exports a nominal roll to a new Excel workbook and saves, replaces or deletes a stored nominal
' roll. The export copies three flex grids (Grid, GridCat, GridSubject) into sheet cells, using
' row 2 of each grid to decide which columns are exported. Saving runs cmdSave_Click, then
' SaveData, which checks permissions for ByteOperation, takes a new reference from
' GetNewBillReferenceID when adding, and writes to three tables in one OleDb transaction. The save
' and counting code share one DGrid layout: column 0 is gender, 1 category, 3 serial number, 4
' registration number, 9 subject, and column n+9 is the checkbox for paper n.
Imports System.Data.OleDb

Partial Public Class frmNominalRollEmprove
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exports only when Perm.Print is "Y". It writes four merged heading rows, the main grid from
    ''' row 5, and then the category and subject totals side by side below it.
    ''' </summary>
    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        If Perm.Print <> "Y" Then
            MsgBox("You are not authorised to print nominal role.", MsgBoxStyle.Information)
            Exit Sub
        End If


        Dim icolno As Integer
        Dim irowno As Long


        ' Excel is made visible only at the end, so the wait window stays up while the sheet is
        ' built; SetGrid runs before any grid is read.
        Dim xlApp As New Excel.Application
        ShowWaitWindow()
        SetGrid()
        xlApp.Caption = "Nominal Roll"
        xlApp.Workbooks.Add()


        xlApp.Cells.Range("A1:H1").Merge()
        xlApp.Cells.Range("A1").Value = Trim(UCase(GetUniversityName(cmbCourseCode.Text)))
        xlApp.Cells.Range("A1:H1").Font.Size = 16
        xlApp.Cells.Range("A1:H1").Font.Bold = True
        xlApp.Cells.Range("A1:H1").HorizontalAlignment = 3



        xlApp.Cells.Range("A2:H2").Merge()
        xlApp.Cells.Range("A2").Value = Trim(G__COMPANYNAME) & ", " & Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2)

        xlApp.Cells.Range("A2:H2").Font.Size = 16
        xlApp.Cells.Range("A2:H2").Font.Bold = True
        xlApp.Cells.Range("A2:H2").HorizontalAlignment = 3

        xlApp.Cells.Range("A3:H3").Merge()
        xlApp.Cells.Range("A3").Value = "Session: " & GetSessionDesciption(Me.SessionCode)

        xlApp.Cells.Range("A3:H3").Font.Size = 16
        xlApp.Cells.Range("A3:H3").Font.Bold = True
        xlApp.Cells.Range("A3:H3").HorizontalAlignment = 3

        xlApp.Cells.Range("A4:F4").Merge()
        xlApp.Cells.Range("A4").Value = "NOMINAL ROLL OF " & Trim(GetCourseDescToCourseCode(Me.cmbCourseCode.Text)) & " " & Trim(CmbCPart.Text)

        xlApp.Cells.Range("A4:F4").Font.Size = 14
        xlApp.Cells.Range("A4:F4").Font.Bold = True
        xlApp.Cells.Range("A4:F4").HorizontalAlignment = 1


        xlApp.Cells.Range("G4:H4").Merge()
        xlApp.Cells.Range("G4").Value = Trim(strStudStatusForPrint)

        xlApp.Cells.Range("G4:H4").Font.Size = 14
        xlApp.Cells.Range("G4:H4").Font.Bold = True
        xlApp.Cells.Range("G4:H4").HorizontalAlignment = 1


        ' icolno starts at 65, the character code of "A", and rises by one letter for each
        ' exported column. A grid column is exported only if its row-2 value is above zero, and
        ' that value divided by 100 becomes the sheet column width, so 1500 gives a width of 15.
        irowno = 5
        For iRR = (Grid.FixedRows - 2) To Grid.Rows - 1
            icolno = 65
            For iCC = Grid.FixedCols - 1 To Grid.Cols - 1
                If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                    xlApp.Cells.Range(Trim(Chr(icolno)) & Trim(irowno)).ColumnWidth = Val(Trim(Grid.TextMatrix(2, iCC)) / 100)
                    xlApp.Cells.Range(Trim(Chr(icolno)) & Trim(irowno)).Value = Trim(Grid.TextMatrix(iRR, iCC))
                    icolno = icolno + 1
                End If
            Next iCC
            irowno = irowno + 1
        Next iRR
        ' After the loop icolno is one past the last letter written; stepping back gives the last
        ' used column. Each row uses the same row-2 filter, so every row ends on the same letter.
        icolno = icolno - 1
        ' Sets row 4 to size 12, which overrides the size 14 set for A4:F4 and G4 above.
        xlApp.Cells.Range("A4:G4").Font.Size = 12
        xlApp.Cells.Range("A4:G4").Font.Bold = True
        ' Row 6 is bolded as the heading row, and the border runs from row 6 to the last written
        ' row, so row 5 is left outside the border.
        xlApp.Cells.Range("A6:" & Trim(Chr(icolno)) & "6").Font.Size = 12
        xlApp.Cells.Range("A6:" & Trim(Chr(icolno)) & "6").Font.Bold = True

        xlApp.Cells.Range("A6:" & Trim(Chr(icolno)) & Trim(irowno - 1)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous


        ' Leaves two blank rows and puts the caption on the row before the totals; if the main
        ' grid's last written row is 39, irowno is 40, so the caption goes on row 42 and the
        ' totals start on row 43.
        irowno = irowno + 3
        Dim irowno2 As Integer
        irowno2 = irowno

        xlApp.Cells.Range("B" & Trim(irowno - 1)).Value = "Category Wise Total Students:-"
        ' The category totals start at column B (code 66) and use GridCat's own row 2 as the
        ' column filter.
        For iRR = GridCat.FixedRows - 1 To GridCat.Rows - 1
            icolno = 66
            For iCC = GridCat.FixedCols - 1 To GridCat.Cols - 1
                If Val(GridCat.TextMatrix(2, iCC)) > 0 Then
                    xlApp.Cells.Range(Trim(Chr(icolno)) & Trim(irowno)).Value = Trim(GridCat.TextMatrix(iRR, iCC))
                    icolno = icolno + 1
                End If
            Next iCC
            irowno = irowno + 1
        Next iRR
        icolno = icolno - 1


        ' Bolds the caption row and the first totals row, then borders only the totals rows.
        xlApp.Cells.Range("B" & Trim(irowno2 - 1) & ":" & Trim(Chr(icolno)) & Trim(irowno2)).Font.Size = 12
        xlApp.Cells.Range("B" & Trim(irowno2 - 1) & ":" & Trim(Chr(icolno)) & Trim(irowno2)).Font.Bold = True
        xlApp.Cells.Range("B" & Trim(irowno2) & ":" & Trim(Chr(icolno)) & Trim(irowno - 1)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous


        ' The subject totals restart on the same first row as the category totals but from column
        ' G (code 71), so the two tables sit side by side.
        irowno = irowno2
        xlApp.Cells.Range("G" & Trim(irowno - 1)).Value = "Subject Wise Total Students:-"
        For iRR = GridSubject.FixedRows - 1 To GridSubject.Rows - 1
            icolno = 71
            For iCC = GridSubject.FixedCols - 1 To GridSubject.Cols - 1
                If Val(GridSubject.TextMatrix(2, iCC)) > 0 Then
                    xlApp.Cells.Range(Trim(Chr(icolno)) & Trim(irowno)).Value = Trim(GridSubject.TextMatrix(iRR, iCC))
                    icolno = icolno + 1
                End If
            Next iCC
            irowno = irowno + 1
        Next iRR
        icolno = icolno - 1


        xlApp.Cells.Range("G" & Trim(irowno2 - 1) & ":" & Trim(Chr(icolno)) & Trim(irowno2)).Font.Size = 12
        xlApp.Cells.Range("G" & Trim(irowno2 - 1) & ":" & Trim(Chr(icolno)) & Trim(irowno2)).Font.Bold = True
        xlApp.Cells.Range("G" & Trim(irowno2) & ":" & Trim(Chr(icolno)) & Trim(irowno - 1)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
        HideWaitWindow()
        xlApp.Visible = True
    End Sub


    ''' <summary>
    ''' Counts DGrid rows whose category (column 1) and gender (column 0) match after trimming both
    ''' sides; an empty grid gives 0.
    ''' </summary>
    Private Function CountCategory(ByVal CatName As String, ByVal Gender As String) As Integer
        Dim i As Integer
        Dim icount As Integer = 0
        For i = 0 To DGrid.RowCount - 1
            If (Trim(DGrid.Item(1, i).Value) = Trim(CatName)) And (Trim(DGrid.Item(0, i).Value) = Trim(Gender)) Then icount = icount + 1
        Next i
        Return icount
    End Function

    ''' <summary>
    ''' Column 9 is passed through GetSubjectCodeToDesc, using the current course and PartCSeqNo,
    ''' before it is compared with SubjectCode. That is one lookup call for each row.
    ''' </summary>
    Private Function CountSubject(ByVal SubjectCode As String, ByVal Gender As String) As Integer
        Dim i As Integer
        Dim icount As Integer = 0
        For i = 0 To DGrid.RowCount - 1
            If (Trim(GetSubjectCodeToDesc(cmbCourseCode.Text, PartCSeqNo, DGrid.Item(9, i).Value)) = Trim(SubjectCode)) And (Trim(DGrid.Item(0, i).Value) = Trim(Gender)) Then icount = icount + 1
        Next i
        Return icount
    End Function

    ''' <summary>
    ''' Paper n is read from column n+9, so paper 1 is column 10. This matches SaveData, which
    ''' stores column j as paper j-9.
    ''' </summary>
    Private Function CountSubjectWithPaper(ByVal SubjectCode As String, ByVal PaperNo As Integer, ByVal Gender As String) As Integer
        Dim i As Integer
        Dim icount As Integer = 0
        For i = 0 To DGrid.RowCount - 1
            If (Trim(GetSubjectCodeToDesc(cmbCourseCode.Text, PartCSeqNo, DGrid.Item(9, i).Value)) = Trim(SubjectCode)) And (DGrid.Item(PaperNo + 9, i).Value = True) And (Trim(DGrid.Item(0, i).Value) = Trim(Gender)) Then icount = icount + 1
        Next i
        Return icount
    End Function

    ''' <summary>
    ''' Each operation has its own permission check. Display mode returns before any connection is
    ''' opened.
    ''' </summary>
    Private Sub SaveData()
        If Perm.AddNew <> "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new nominal role.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Perm.Modify <> "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised modify nominal roll.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Perm.Delete <> "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete nominal roll.", MsgBoxStyle.Information)
            Exit Sub
        End If


        If ByteOperation = GC__DISPLAY Then Exit Sub

        Dim con As New OleDbConnection()
        Dim cmd As OleDbCommand
        Dim ReferenceID As String
        Dim i, j As Integer

        ' Adding builds a new reference; modify and delete act on the reference chosen in the
        ' combo box.
        If ByteOperation = GC__ADDNEW Then
            ReferenceID = GetNewBillReferenceID()
        Else
            ReferenceID = cmbReferenceID.Text
        End If


        ' The connection is opened before the confirmation, so it has to be closed on every path:
        ' inside the Try or Catch when saving, and at the end otherwise.
        con.ConnectionString = ConString
        con.Open()

        ' MYQUIT is read after ShowQuit returns, with ByteOperation as the argument.
        ShowQuit(ByteOperation)

        ' Only MYQUIT = YES writes anything; any other value leaves the database untouched.
        If MYQUIT = YES Then
            Dim trn As OleDbTransaction
            trn = con.BeginTransaction
            Try
                ' Modify is done as a delete followed by a fresh insert under the same reference.
                ' Both modify and delete remove the title, details and papers rows.
                If ByteOperation = GC__MODIFY Or ByteOperation = GC__DELETE Then
                    cmd = New OleDbCommand("Delete From P_NominalRollEmprovTitle Where RefNo=?", con)
                    cmd.Parameters.Add(New OleDbParameter("@RefNo", Trim(ReferenceID)))
                    cmd.Transaction = trn
                    cmd.ExecuteNonQuery()
                    cmd = Nothing

                    cmd = New OleDbCommand("Delete From P_NominalRollEmprovDetails Where RefNo=?", con)
                    cmd.Parameters.Add(New OleDbParameter("@RefNo", Trim(ReferenceID)))
                    cmd.Transaction = trn
                    cmd.ExecuteNonQuery()
                    cmd = Nothing

                    cmd = New OleDbCommand("Delete From P_NominalRollEmprovPapers Where RefNo=?", con)
                    cmd.Parameters.Add(New OleDbParameter("@RefNo", Trim(ReferenceID)))
                    cmd.Transaction = trn
                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                End If

                ' Writes one title row, one details row for each DGrid row, and one papers row for
                ' each checked paper column.
                If ByteOperation = GC__ADDNEW Or ByteOperation = GC__MODIFY Then
                    cmd = New OleDbCommand("Insert Into P_NominalRollEmprovTitle (RefNo,SessionCode,CourseCode,Part_Seq_No,SemesterNo,NoOfPapers) Values(?,?,?,?,?,?)", con)
                    cmd.Parameters.Add(New OleDbParameter("@RefNo", Trim(ReferenceID)))
                    cmd.Parameters.Add(New OleDbParameter("@SessionCode", SessionCode))
                    cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartCSeqNo))
                    ' The semester and number of papers are passed as the raw text of their
                    ' controls.
                    cmd.Parameters.Add(New OleDbParameter("@SemesterNo", cmbSemester.Text))
                    cmd.Parameters.Add(New OleDbParameter("@NoOfPapers", txtNoCP.Text))

                    cmd.Transaction = trn
                    cmd.ExecuteNonQuery()
                    cmd = Nothing

                    For i = 0 To DGrid.RowCount - 1
                        cmd = New OleDbCommand("Insert Into P_NominalRollEmprovDetails (RefNo,RegNo,SubjectCode,SrNo) Values(?,?,?,?)", con)
                        cmd.Parameters.Add(New OleDbParameter("@RefNo", Trim(ReferenceID)))
                        cmd.Parameters.Add(New OleDbParameter("@RegNo", Trim(DGrid.Item(4, i).Value)))
                        cmd.Parameters.Add(New OleDbParameter("@SubjectCode", Trim(GetSubjectCodeToDesc(cmbCourseCode.Text, PartCSeqNo, DGrid.Item(9, i).Value))))
                        cmd.Parameters.Add(New OleDbParameter("@SrNo", Trim(DGrid.Item(3, i).Value)))
                        cmd.Transaction = trn
                        cmd.ExecuteNonQuery()
                        cmd = Nothing

                        ' Columns from 10 onward are paper checkboxes; column 12 checked is stored
                        ' as paper 3.
                        For j = 10 To DGrid.ColumnCount - 1
                            If DGrid.Item(j, i).Value = True Then
                                cmd = New OleDbCommand("Insert Into P_NominalRollEmprovPapers (RefNo,RegNo,PaperNo) Values(?,?,?)", con)
                                cmd.Parameters.Add(New OleDbParameter("@RefNo", Trim(ReferenceID)))
                                cmd.Parameters.Add(New OleDbParameter("@RegNo", Trim(DGrid.Item(4, i).Value)))
                                cmd.Parameters.Add(New OleDbParameter("@PaperNo", j - 9))
                                cmd.Transaction = trn
                                cmd.ExecuteNonQuery()
                                cmd = Nothing

                            End If
                        Next j
                    Next i
                End If

                ' All three tables are changed in one transaction, so any failed command rolls
                ' back every delete and insert together.
                trn.Commit()
                con.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                trn.Rollback()
                con.Close()
            End Try
            ' The form closes after the attempt, whether the transaction was committed or rolled
            ' back.
            Me.Close()
        ElseIf ByteOperation = GC__DELETE Then
            ' A delete that is not confirmed puts the form back into modify mode.
            ByteOperation = GC__MODIFY
        End If
        If MYQUIT <> YES Then con.Close()
    End Sub

    ''' <summary>
    ''' Opens and closes its own connection, separate from the one SaveData holds open.
    ''' </summary>
    Private Function GetNewBillReferenceID() As String
        Dim cmd As OleDbCommand
        Dim rs As OleDbDataReader
        Dim iCount As Double
        Dim FK As String
        Dim con As New OleDbConnection()

        con.ConnectionString = ConString
        con.open()

        ' The reference has the form session:course:part:n, where n is one more than the highest
        ' suffix already stored, so an existing suffix of 3 gives a suffix of 4.
        FK = "" & Trim(G__CUR_SESSIONCODE) & ":" & Trim(Me.cmbCourseCode.Text) & ":" & Trim(Me.CmbCPart.Text)

        ' The query uses the current session code and the part sequence number, while the prefix
        ' uses the part text shown in the combo box.
        cmd = New OleDbCommand("Select RefNo From P_NominalRollEmprovTitle Where SessionCode=? And CourseCode=? And Part_Seq_No=?", con)
        cmd.Parameters.Add(New OleDbParameter("@SessionCode", G__CUR_SESSIONCODE))
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        cmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartCSeqNo))
        rs = cmd.ExecuteReader
        iCount = 0
        While rs.Read
            Try
                ' A reference that cannot be read is skipped; with none, the suffix becomes 1.
                iCount = Math.Max(iCount, Val(Mid(Trim(rs.GetString(0)), InStrRev(Trim(rs.GetString(0)), ":") + 1)))
            Catch ex As Exception
            End Try
        End While

        iCount = iCount + 1

        ' iCount is a Double, but it holds a whole number here, so a maximum of 3 gives the suffix
        ' "4".
        FK = Trim(FK) & ":" & iCount.ToString
        cmd = Nothing
        rs = Nothing

        con.Close()

        GetNewBillReferenceID = FK
    End Function

    ''' <summary>
    ''' The save button routes straight to SaveData, where all permission checks and confirmation
    ''' happen.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub
End Class
