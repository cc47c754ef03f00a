' Exports the nominal roll shown in three flex grids to a new Excel workbook. It also saves,
' replaces or deletes a roll as one title row plus one detail row per student, and reloads a saved
' roll into the form. SaveData follows ByteOperation and the user's answer to ShowQuit. A new
' roll's reference comes from GetNewBillReferenceID, which scans the references already stored for
' the same session, course and part. cmdShowBill sets SessionCode and PartCSeqNo from the stored
' title, and SaveData writes them back, so a roll that is reloaded and saved keeps its stored
' session and part.
Option Strict Off
Option Explicit On

Imports ADODB.CursorLocationEnum
Imports ADODB.EventReasonEnum
Imports Microsoft.VisualBasic.ControlChars


Partial Public Class frmNominalRole
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refuses to run without print permission. Otherwise it writes four merged title rows, then
    ''' the main grid from sheet row 5, then category and subject totals side by side below it.
    ''' Sheet column letters come from Chr(colLet), starting at 65 for column A.
    ''' </summary>
    Private Sub cmdSend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSend.Click
        If Perm.Print <> "Y" Then
            MsgBox("You are not authorised to print nominal role.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim irs As Long
        Dim rowNo As Integer
        Dim XLapp As New Excel.Application
        ShowWaitWindow()
        Dim colLet As Integer
        SetGrid()

        XLapp.Caption = "Nominal Roll"
        XLapp.Workbooks.Add()

        XLapp.Cells.Range("A1:H1").Merge()
        XLapp.Cells.Range("A1").Value = Trim(UCase(GetUniversityName(cmbCourseCode.Text)))
        XLapp.Cells.Range("A1:H1").Font.Size = 16
        XLapp.Cells.Range("A1:H1").Font.Bold = True
        XLapp.Cells.Range("A1:H1").HorizontalAlignment = 3

        XLapp.Cells.Range("A2:H2").Merge()
        XLapp.Cells.Range("A2").Value = Trim(G__COMPANYNAME) & ", " & Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2)
        XLapp.Cells.Range("A2:H2").Font.Size = 16
        XLapp.Cells.Range("A2:H2").Font.Bold = True
        XLapp.Cells.Range("A2:H2").HorizontalAlignment = 3

        XLapp.Cells.Range("A3:H3").Merge()
        XLapp.Cells.Range("A3").Value = "Session: " & GetSessionDesciption(SessionCode)
        XLapp.Cells.Range("A3:H3").Font.Size = 16
        XLapp.Cells.Range("A3:H3").Font.Bold = True
        XLapp.Cells.Range("A3:H3").HorizontalAlignment = 3

        XLapp.Cells.Range("A4:F4").Merge()
        XLapp.Cells.Range("A4").Value = "NOMINAL ROLL OF " & Trim(GetCourseDescToCourseCode(cmbCourseCode.Text)) & " " & Trim(CmbCPart.Text)
        XLapp.Cells.Range("A4:F4").Font.Size = 14
        XLapp.Cells.Range("A4:F4").Font.Bold = True
        XLapp.Cells.Range("A4:F4").HorizontalAlignment = 1

        XLapp.Cells.Range("G4:H4").Merge()
        XLapp.Cells.Range("G4").Value = Trim(strNominalRollType)
        XLapp.Cells.Range("G4:H4").Font.Size = 14
        XLapp.Cells.Range("G4:H4").Font.Bold = True
        XLapp.Cells.Range("G4:H4").HorizontalAlignment = 1

        irs = 5
        ' Each grid row becomes one sheet row, and irs advances even when no cell in the row is
        ' exported. The loop starts two rows before the first non-fixed row, so the grid's heading
        ' rows are copied too.
        For iRR = Grid.FixedRows - 2 To Grid.Rows - 1
            colLet = 65
            For iCC = Grid.FixedCols - 1 To Grid.Cols - 1
                ' Row 2 of the grid is a gate. A column is exported only if its row-2 text reads
                ' as a positive number, and that value divided by 100 becomes the sheet column
                ' width, so 1500 gives a width of 15. colLet counts only exported columns, so
                ' skipped grid columns leave no empty sheet columns.
                If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                    XLapp.Cells.Range(Trim(Chr(colLet)) & Trim(irs)).ColumnWidth = Val(Trim(Grid.TextMatrix(2, iCC)) / 100)
                    XLapp.Cells.Range(Trim(Chr(colLet)) & Trim(irs)).Value = Trim(Grid.TextMatrix(iRR, iCC))
                    colLet = colLet + 1
                End If
            Next
            irs = irs + 1
        Next
        ' After the loop colLet is one past the last letter written. Stepping back gives the
        ' rightmost column, which the heading and border ranges use. Every row passes the same
        ' row-2 test, so every row fills the same columns.
        colLet = colLet - 1

        ' Brings row 4's title text down from the size 14 set above to 12.
        XLapp.Cells.Range("A4:G4").Font.Size = 12
        XLapp.Cells.Range("A4:G4").Font.Bold = True


        XLapp.Cells.Range("A6:" & Trim(Chr(colLet)) & "6").Font.Size = 12
        XLapp.Cells.Range("A6:" & Trim(Chr(colLet)) & "6").Font.Bold = True
        ' Borders run from sheet row 6 to the last written row (irs - 1), so row 5 stays
        ' unbordered and row 6 is treated as the heading row.
        XLapp.Cells.Range("A6:" & Trim(Chr(colLet)) & Trim(irs - 1)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous ' This will draw all the grid lines for the entered range

        ' Leaves two blank rows. rowNo marks the first row of both totals tables, and each caption
        ' goes in the row above it.
        irs = irs + 3
        rowNo = irs
        XLapp.Cells.Range("B" & Trim(irs - 1)).Value = "Category Wise Total Students:-"
        For iRR = GridCat.FixedRows - 1 To GridCat.Rows - 1
            ' Category totals start in column B (66) and use the same row-2 positive-value test as
            ' the main grid, but without setting widths.
            colLet = 66
            For iCC = GridCat.FixedCols - 1 To GridCat.Cols - 1
                If Val(GridCat.TextMatrix(2, iCC)) > 0 Then
                    XLapp.Cells.Range(Trim(Chr(colLet)) & Trim(irs)).Value = Trim(GridCat.TextMatrix(iRR, iCC))
                    colLet = colLet + 1
                End If
            Next
            irs = irs + 1
        Next
        colLet = colLet - 1

        ' Bold covers the caption row and the first table row. Borders cover only the table rows,
        ' from rowNo down.
        XLapp.Cells.Range("B" & Trim(CStr(rowNo - 1)) & ":" & Trim(Chr(colLet)) & Trim(rowNo)).Font.Size = 12
        XLapp.Cells.Range("B" & Trim(CStr(rowNo - 1)) & ":" & Trim(Chr(colLet)) & Trim(rowNo)).Font.Bold = True
        XLapp.Cells.Range("B" & Trim(rowNo) & ":" & Trim(Chr(colLet)) & Trim(irs - 1)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous ' This will draw all the grid lines for the entered range

        ' Resets irs to rowNo so the subject table starts on the same row as the category table,
        ' from column G (71).
        irs = rowNo
        XLapp.Cells.Range("G" & Trim(irs - 1)).Value = "Subject Wise Total Students:-"
        For iRR = GridSubject.FixedRows - 1 To GridSubject.Rows - 1
            colLet = 71
            For iCC = GridSubject.FixedCols - 1 To GridSubject.Cols - 1
                If Val(GridSubject.TextMatrix(2, iCC)) > 0 Then
                    XLapp.Cells.Range(Trim(Chr(colLet)) & Trim(irs)).Value = Trim(GridSubject.TextMatrix(iRR, iCC))
                    colLet = colLet + 1
                End If
            Next
            irs = irs + 1
        Next
        colLet = colLet - 1

        XLapp.Cells.Range("G" & Trim(CStr(rowNo - 1)) & ":" & Trim(Chr(colLet)) & Trim(rowNo)).Font.Size = 12
        XLapp.Cells.Range("G" & Trim(CStr(rowNo - 1)) & ":" & Trim(Chr(colLet)) & Trim(rowNo)).Font.Bold = True
        XLapp.Cells.Range("G" & Trim(rowNo) & ":" & Trim(Chr(colLet)) & Trim(irs - 1)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous ' This will draw all the grid lines for the entered range
        HideWaitWindow()
        ' Shows Excel only once the sheet is complete. The workbook is left open for the user, and
        ' this code never saves it.
        XLapp.Visible = True
    End Sub

    ''' <summary>
    ''' Checks the permission for the current operation and does nothing in display mode. Modify is
    ''' done as delete-then-reinsert. Modify and delete first remove the title and detail rows for
    ''' the reference, then add and modify insert a fresh title and one detail per DGrid row. All of
    ''' this runs in one transaction, and any exception rolls the whole change back.
    ''' </summary>
    Private Sub SaveData()
        If Perm.AddNew <> "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new nominal role.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Perm.Modify <> "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised modify nominal roll.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Perm.Delete <> "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete nominal roll.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If ByteOperation = GC__DISPLAY Then Exit Sub

        Dim CNDB As Object = New OleDb.OleDbConnection
        Dim CMDDB As OleDb.OleDbCommand
        Dim TDB As OleDb.OleDbTransaction
        Dim ID As String
        Dim rowNo As Integer
        ' Add mode builds a new reference. Modify and delete act on the reference picked in
        ' cmbReferenceID.
        If ByteOperation = GC__ADDNEW Then
            ID = GetNewBillReferenceID()
        Else
            ID = cmbReferenceID.Text
        End If
        CNDB.ConnectionString = ConString
        CNDB.Open()
        ' ShowQuit asks the user to confirm. The database is changed only when MYQUIT comes back
        ' as YES.
        ShowQuit(ByteOperation)
        If MYQUIT = YES Then
            TDB = CNDB.BeginTransaction
            Try
                ' Title rows are deleted before detail rows, inside the same transaction, so a
                ' failure in either leaves both tables as they were.
                If ByteOperation = GC__MODIFY Or ByteOperation = GC__DELETE Then
                    CMDDB = New OleDb.OleDbCommand("Delete From P_NominalRollTitle Where RefNo=?", CNDB)
                    CMDDB.Parameters.Add(New OleDb.OleDbParameter("@RefNo", Trim(ID)))
                    CMDDB.Transaction = TDB
                    CMDDB.ExecuteNonQuery()
                    CMDDB = Nothing

                    CMDDB = New OleDb.OleDbCommand("Delete From P_NominalRollDetails Where RefNo=?", CNDB)
                    CMDDB.Parameters.Add(New OleDb.OleDbParameter("@RefNo", Trim(ID)))
                    CMDDB.Transaction = TDB
                    CMDDB.ExecuteNonQuery()
                    CMDDB = Nothing
                End If

                If ByteOperation = GC__ADDNEW Or ByteOperation = GC__MODIFY Then
                    CMDDB = New OleDb.OleDbCommand("Insert Into P_NominalRollTitle (RefNo,SessionCode,CourseCode,Part_Seq_No,SemesterNo,NoOfPapers,NoOfOptionalPapers,NominalRollType) Values(?,?,?,?,?,?,?,?)", CNDB)
                    CMDDB.Parameters.Add(New OleDb.OleDbParameter("@RefNo", Trim(ID)))
                    CMDDB.Parameters.Add(New OleDb.OleDbParameter("@SessionCode", SessionCode))
                    CMDDB.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    CMDDB.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartCSeqNo))
                    CMDDB.Parameters.Add(New OleDb.OleDbParameter("@SemesterNo", cmbSemester.Text))
                    CMDDB.Parameters.Add(New OleDb.OleDbParameter("@NoOfPapers", txtNoCP.Text))
                    CMDDB.Parameters.Add(New OleDb.OleDbParameter("@NoOfOptionalPapers", txtNoOP.Text))
                    CMDDB.Parameters.Add(New OleDb.OleDbParameter("@NominalRollType", Trim(strNominalRollType)))
                    CMDDB.Transaction = TDB
                    CMDDB.ExecuteNonQuery()
                    CMDDB = Nothing

                    ' Detail values come from DGrid columns 4 (RegNo), 3 (SrNo) and 9 (FormNo),
                    ' the same columns cmdShowBill fills when loading a roll.
                    For rowNo = 0 To DGrid.RowCount - 1
                        CMDDB = New OleDb.OleDbCommand("Insert Into P_NominalRollDetails (RefNo,RegNo,SrNo,FormNo) Values(?,?,?,?)", CNDB)
                        CMDDB.Parameters.Add(New OleDb.OleDbParameter("@RefNo", Trim(ID)))
                        CMDDB.Parameters.Add(New OleDb.OleDbParameter("@RegNo", Trim(CStr(DGrid.Item(4, rowNo).Value))))
                        CMDDB.Parameters.Add(New OleDb.OleDbParameter("@SrNo", Trim(CStr(DGrid.Item(3, rowNo).Value))))
                        CMDDB.Parameters.Add(New OleDb.OleDbParameter("@FormNo", Trim(CStr(DGrid.Item(9, rowNo).Value))))
                        CMDDB.Transaction = TDB
                        CMDDB.ExecuteNonQuery()
                        CMDDB = Nothing
                    Next
                End If
                ' Commits only after every insert succeeds.
                TDB.Commit()
                CNDB.Close()
            Catch e As Exception
                MsgBox(e.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                TDB.Rollback()
                CNDB.Close()
            End Try
            ' After either a commit or a rollback the form closes, and ShowNominalRoll opens a new
            ' one in add mode.
            Me.Close()
            ShowNominalRoll(GC__ADDNEW)
        Else
            ' When the user declines, a pending delete is switched to modify, so this form's next
            ' save is treated as a modify rather than a delete.
            If ByteOperation = GC__DELETE Then ByteOperation = GC__MODIFY
            CNDB.Close()
            Exit Sub
        End If
    End Sub

    Private Function GetNewBillReferenceID() As String
        ' ID is selected session/cc/part_seq_no (i.e. Bill Type) and reset at 
        ' every start of new session. Hence, in order to avoid duplicate ID 
        ' problem, CC is also included within this ID
        Dim CMDDB As OleDb.OleDbCommand
        Dim RSDB As OleDb.OleDbDataReader
        Dim CNDB As Object = New OleDb.OleDbConnection
        ' ID holds the highest sequence number found so far, and stays 0 when no roll exists yet.
        Dim ID As Double
        Dim n As Double
        Dim s As String
        CNDB.ConnectionString = ConString
        CNDB.open()
        ' The ID takes the form session:course:part:n, where n is one more than the highest n
        ' among rolls already saved for this session, course and part.
        s = "" & Trim(CStr(G__CUR_SESSIONCODE)) & ":" & Trim(cmbCourseCode.Text) & ":" & Trim(CmbCPart.Text)
        ' Rows are matched by session code, course code and part sequence number, while the text
        ' prefix uses the part combo's text.
        CMDDB = New OleDb.OleDbCommand("Select RefNo From P_NominalRollTitle Where SessionCode=? And CourseCode=? And Part_Seq_No=?", CNDB)
        CMDDB.Parameters.Add(New OleDb.OleDbParameter("@SessionCode", G__CUR_SESSIONCODE))
        CMDDB.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        CMDDB.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartCSeqNo))
        RSDB = CMDDB.ExecuteReader
        ID = 0
        While RSDB.Read
            Try
                ' A RefNo whose last part can't be read is skipped.
                n = Val(Mid(Trim(RSDB.GetString(0)), InStrRev(Trim(RSDB.GetString(0)), ":") + 1))
                If n > ID Then ID = n
            Catch ex As Exception
            End Try
        End While
        ' The new number is one above the highest found. For example, stored references ending in
        ' :1 and :3 give a new reference ending in :4, and with no stored rows the first reference
        ' ends in :1.
        ID = ID + 1
        s = Trim(s) & ":" & ID.ToString
        CMDDB = Nothing
        RSDB = Nothing
        CNDB.Close()
        GetNewBillReferenceID = s
    End Function

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Loads the roll named in cmbReferenceID. If no title row matches, it returns without changing
    ''' the form. The Finally block closes the connection on every path, including that early exit.
    ''' </summary>
    Private Sub cmdShowBill_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdShowBill.Click
        Dim I As Integer
        Dim CNDB As Object = New OleDb.OleDbConnection
        CNDB.ConnectionString = ConString
        CNDB.Open()
        Try
        Dim CMDDB As OleDb.OleDbCommand
        Dim RSDB As OleDb.OleDbDataReader
        CMDDB = New OleDb.OleDbCommand("Select SessionCode,CourseCode,Part_Seq_No,NoOfPapers,NoOfOptionalPapers,NominalRollType,SemesterNo From P_NominalRollTitle Where RefNo=?", CNDB)
        CMDDB.Parameters.Add(New OleDb.OleDbParameter("@RefNo", Trim(cmbReferenceID.Text)))
        RSDB = CMDDB.ExecuteReader
        If RSDB.Read Then
            cmbCourseCode.Text = Trim(RSDB.GetString(1))
            CmbCPart.Text = Trim(GetPart(RSDB.GetString(1), RSDB.GetByte(2)))
            cmbSemester.Text = RSDB.GetByte(6)
            txtNoCP.Text = RSDB.GetByte(3)
            txtNoOP.Text = RSDB.GetByte(4)
            ' These module values are the ones SaveData writes back, so a reloaded roll is saved
            ' under its stored session and part.
            SessionCode = RSDB.GetByte(0)
            PartCSeqNo = RSDB.GetByte(2)

            ' Only the exact texts REGULAR and Ex.STUDENTS select their buttons. Any other stored
            ' type selects private.
            If Trim(RSDB.GetString(5)) = "REGULAR" Then
                rdbRegular.Checked = True
            ElseIf Trim(RSDB.GetString(5)) = "Ex.STUDENTS" Then
                rdbExStudent.Checked = True
            Else
                rdbPrivate.Checked = True
            End If
            grpStudInfo.Enabled = True
            Call OldSavedEnv()
        Else
            CMDDB = Nothing
            RSDB = Nothing
            CNDB.Close()
            Exit Sub
        End If
        ' The first reader is closed before the second query runs on the same connection, because
        ' OleDb allows only one open reader per connection.
        RSDB.Close()
        ' Show students data...
        SetDGreed()
        ' Joins students to the roll's details by registration number, ordered by serial number,
        ' so grid order follows SrNo.
        CMDDB = New OleDb.OleDbCommand("Select StudentName,FatherName,MotherName,Enrollment_No,Gender,Category,RegNo,SrNo,P_NominalRollDetails.FormNo From P_Student,P_NominalRollDetails Where Registration_No=RegNo And RefNo=? Order By SrNo", CNDB)
        CMDDB.Parameters.Add(New OleDb.OleDbParameter("@RefNo", Trim(cmbReferenceID.Text)))
        RSDB = CMDDB.ExecuteReader
        I = 0
        While RSDB.Read
            DGrid.RowCount = DGrid.RowCount + 1
            I = DGrid.RowCount - 1
            DGrid.Item(0, I).Value = RSDB.GetString(4)
            DGrid.Item(1, I).Value = RSDB.GetString(5)
            DGrid.Item(2, I).Value = RSDB.GetString(2)
            DGrid.Item(3, I).Value = RSDB.GetInt16(7)
            DGrid.Item(4, I).Value = RSDB.GetInt64(6)
            DGrid.Item(5, I).Value = RSDB.GetString(0)
            DGrid.Item(6, I).Value = RSDB.GetString(1)
            DGrid.Item(7, I).Value = RSDB.GetString(3)
            ' Column 8 holds the roll number from getRollNoOfStudent for the student's
            ' registration number and the loaded part.
            DGrid.Item(8, I).Value = getRollNoOfStudent(RSDB.GetInt64(6), PartCSeqNo, 0)
            DGrid.Item(9, I).Value = RSDB.GetString(8)
        End While
        CMDDB = Nothing
        RSDB = Nothing
        Finally
        CNDB.Close()
        End Try
    End Sub

End Class
