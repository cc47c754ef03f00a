' Builds, shows, saves and exports admission merit lists for a course in the current session.
' Choosing a course fills the list-number box with every saved list number plus the next unused
' one. FillGrid then picks fresh candidates (submitted forms not yet on any list) by marks: first
' up to the open seat limit, then per reserved category. ShowOldList reloads a saved list instead.
' SaveData stamps each grid row's form with the chosen list number, or clears it on delete, inside
' one transaction. Hidden grid columns 0 and 1 carry the form prefix and number that SaveData keys
' on, and CatArr, iub and ilb are state shared by FillGrid and FindCat.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class frmAdmissionList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Operation mode read by SaveData. It is public and only the delete button sets it here, so a
    ''' plain Save uses whatever value the caller left. After a refused or unconfirmed delete it
    ''' falls back to GC__MODIFY, so the next Save does not clear a list.
    ''' </summary>
    Public ByteOperation As Byte
    ''' <summary>
    ''' Its Display, AddNew, Delete and Print flags are compared with "Y" before the grid is filled,
    ''' a list is saved or deleted, or the list is exported.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(653)
    Dim ExamSeqId As Long
    ''' <summary>
    ''' Part number concatenated into every P_FormSale and P_StudentInPart query on this form; set
    ''' to 1 on load.
    ''' </summary>
    Dim PartSeqNo As Byte
    Dim byteSessionCode As Byte
    ''' <summary>
    ''' Highest saved list number for the course plus one, i.e. the list that can still be built
    ''' from unassigned candidates.
    ''' </summary>
    Dim NextListNo As Byte
    ''' <summary>
    ''' Rows 0 to 40 each hold one non-General category: column 0 its name, column 1 its remaining
    ''' seats kept as a string and updated through Val.
    ''' </summary>
    Dim CatArr(40, 1) As String ' CatName, Set
    ''' <summary>
    ''' Number of CatArr rows loaded by FillGrid; FindCat searches only below it.
    ''' </summary>
    Dim iub As Integer
    ''' <summary>
    ''' Scratch index that FindCat overwrites while scanning, so it holds no lasting value.
    ''' </summary>
    Dim ilb As Integer

    Private Sub frmAdmissionList_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim cmd As OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim con As New OleDb.OleDbConnection
        con.ConnectionString = ConString
        con.Open()
        MdiParent = MDIParent1

        ' Session and part values are pasted into SQL text by later queries, so they must be set
        ' before any query runs.
        PartSeqNo = 1
        ExamSeqId = 0

        lblSession.Text = G__CUR_SESSIONDESC
        byteSessionCode = G__CUR_SESSIONCODE

        ' Fill the combo
        cmd = New OleDb.OleDbCommand("Select P_Course.CourseCode From P_Course,P_TestCounselingSetting Where P_Course.CourseCode = P_TestCounselingSetting.CourseCode And IsTestExam='Y' And Active='Y'", con)
        dr = cmd.ExecuteReader

        While dr.Read
            cmbCourseCode.Items.Add(Trim(dr.GetString(0)))
        End While
        cmd = Nothing
        dr = Nothing
        con.Close()

        ' FillGrid does the permission check and lays out the header rows; while the course combo
        ' text is blank it returns before any seat query.
        FillGrid()

        ExamSeqId = 1
    End Sub
    Private Sub frmAdmissionList_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Escape closes the form, and Enter is turned into Tab so the user moves from field to
        ' field.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = vbKeyEscape Then ExitPoint()
        If KeyAscii = vbKeyReturn Then System.Windows.Forms.SendKeys.Send("{TAB}")
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim cmd As OleDb.OleDbCommand
        Dim con As New OleDb.OleDbConnection
        Dim i As Byte
        con.ConnectionString = ConString
        con.Open()

        cmd = New OleDb.OleDbCommand("Select Course_Desc From P_Course Where CourseCode=?", con)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        txtCourseName.Text = Trim(cmd.ExecuteScalar)
        cmd = Nothing

        ' Max over no matching rows yields DBNull, which CByte cannot convert, so the Catch counts
        ' that as zero saved lists.
        cmd = New OleDb.OleDbCommand("Select Max(NameInListNo) From P_FormSale Where SessionCode=" & byteSessionCode & " And CourseCode=? And Part_Seq_No=" & PartSeqNo & "", con)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))

        Try
            NextListNo = CByte(cmd.ExecuteScalar)
        Catch
            NextListNo = 0
        End Try

        cmd = Nothing
        ' Example: with lists 1 and 2 saved, the max is 2, so NextListNo is 3 and the box offers
        ' 1, 2 and 3 with 3 selected; with none saved it offers only 1.
        NextListNo = NextListNo + 1
        lstListNo.Items.Clear()
        For i = 1 To NextListNo
            lstListNo.Items.Add(i)
        Next

        lstListNo.Text = NextListNo
        con.Close()

    End Sub
    Private Sub lstListNo_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstListNo.SelectedValueChanged
        ' as when the first list prepare then sheet limit to be filled manually. But when one list filled, sheet limits to be taken from there.
        If Trim(lstListNo.Text) = Trim(NextListNo.ToString) Then
            Panel1.Enabled = True
            Panel2.Enabled = False
        Else
            Panel1.Enabled = False
            Panel2.Enabled = True
        End If
    End Sub
    Private Sub ExitPoint()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Computes a fresh merit list from unassigned candidates: an open-merit pass limited by the
    ''' General seats, then a pass per non-General category limited by CatArr, each reading the same
    ''' marks-ordered reader.
    ''' </summary>
    Private Sub FillGrid()
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to see merit list.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim cmd As OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim con As New OleDb.OleDbConnection
        Dim catCnt, enrl As Integer
        Dim seatUsed, catTot, catFilled, totFilled, SheetLimit As Integer

        con.ConnectionString = ConString
        con.Open()

        ' Rows 0 to 3 get zero height and row 4 is the visible header, so candidates start at row
        ' 5. Columns 0 to 2 get zero width, and columns 0 and 1 keep the form prefix and number
        ' that SaveData uses to find each record.
        Grid.Clear()
        Grid.Rows = 6 : Grid.Cols = 10
        Grid.RowHeight(0) = 0 : Grid.RowHeight(1) = 0 : Grid.RowHeight(2) = 0 : Grid.RowHeight(3) = 0

        Grid.ColWidth(0) = 0 : Grid.ColWidth(1) = 0 : Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 1000 : Grid.ColWidth(4) = 1000 : Grid.ColWidth(5) = 1700
        Grid.ColWidth(6) = 1300 : Grid.ColWidth(7) = 3000 : Grid.ColWidth(8) = 3000

        Grid.TextMatrix(4, 3) = "Gender"
        Grid.TextMatrix(4, 4) = "Category"
        Grid.TextMatrix(4, 5) = "Form Number"
        Grid.TextMatrix(4, 6) = "Roll Number"
        Grid.TextMatrix(4, 7) = "Candidate's Name"
        Grid.TextMatrix(4, 8) = "Father's Name"
        Grid.TextMatrix(4, 9) = "Obt. Marks"
        Grid.ColAlignment(9) = 3

        enrl = 0
        lblTot.Text = enrl

        If Trim(cmbCourseCode.Text) = "" Then con.Close() : Exit Sub

        seatUsed = 0
        catTot = 0
        SheetLimit = 0
        catFilled = 0

        ' get limit of general category
        cmd = New OleDb.OleDbCommand("Select Sum(NoOfSeets) From P_SeetLimits Where Category = 'General' And CourseCode=? ", con)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        Try
            SheetLimit = CInt(cmd.ExecuteScalar)
        Catch
            SheetLimit = 0
        End Try
        cmd = Nothing
        dr = Nothing

        ' fill other category
        cmd = New OleDb.OleDbCommand("Select Category,NoOfSeets From P_SeetLimits Where Category <> 'General' And CourseCode=? ", con)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        dr = cmd.ExecuteReader

        catTot = 0
        ilb = 0 : iub = 0

        ' Each non-General category gets a CatArr row. catTot is their seat total, the number of
        ' candidates the second pass will try to place.
        While dr.Read
            CatArr(iub, 0) = dr.GetString(0) 'CategoryDesc
            CatArr(iub, 1) = dr.GetValue(1)  ' Category Total Seets
            catTot = catTot + dr.GetValue(1)
            iub = iub + 1
        End While
        cmd = Nothing
        dr = Nothing

        ' Stops before loading candidates if no seats are set at all, or if none are set for
        ' General.
        If SheetLimit + catTot <= 0 Then
            MsgBox("First Set The Sheet Limits of The Selected Course!", MsgBoxStyle.Information)
            con.Close()
            Exit Sub
        ElseIf SheetLimit <= 0 Then
            MsgBox("Sheet Limits Has Not Been Set For General Category of The Selected Course!", MsgBoxStyle.Information)
            con.Close()
            Exit Sub
        End If

        ' for first list it is left but after for ist list, sheet limit to be taken from this list.
        If Trim(lstListNo.Text) <> "1" And chkNotFromAdmission.Checked = False Then
            cmd = New OleDb.OleDbCommand("Select Count(*) From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No " & _
                    "And P_Student.SessionCode=" & byteSessionCode & " And CourseCode=? And Part_Seq_No=" & PartSeqNo & " And Category Not In " & _
                    "(Select Category From P_SeetLimits Where Category <> 'General' And CourseCode=? And Part_Seq_No=" & PartSeqNo & ") ", con)
            cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            Try
                seatUsed = CInt(cmd.ExecuteScalar)
            Catch
                seatUsed = 0
            End Try
            SheetLimit = SheetLimit - seatUsed
            cmd = Nothing
            dr = Nothing

            ' Counts admitted students per non-General category and reduces that category's
            ' remaining seats. Example: General 10 and SC 3, with 4 general and 1 SC admitted,
            ' gives SheetLimit 6, SC remaining 2 and catTot 2. A count larger than a category's
            ' seats sets it to 0, and catTot is not reduced for that category.
            cmd = New OleDb.OleDbCommand("Select Category,Count(*) From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No " & _
                            "And P_Student.SessionCode=" & byteSessionCode & " And CourseCode=? And Part_Seq_No=" & PartSeqNo & " And Category In " & _
                            "(Select Category From P_SeetLimits Where Category <> 'General' And CourseCode=? And Part_Seq_No=" & PartSeqNo & ") Group By Category", con)
            cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            dr = cmd.ExecuteReader
            While dr.Read
                ilb = FindCat(dr.GetString(0))
                If ilb <> -1 Then
                    CatArr(ilb, 1) = Val(CatArr(ilb, 1)) - dr.GetValue(1)
                    If Val(CatArr(ilb, 1)) < 0 Then
                        CatArr(ilb, 1) = 0
                    Else
                        catTot = catTot - dr.GetValue(1)    ' set the value to set catfilled of others
                    End If
                End If
            End While
            cmd = Nothing
            dr = Nothing
        End If

        ' admission started by examination where they fill marks and mark them passed
        cmd = New OleDb.OleDbCommand("Select FormNoPrefix,Form_No,RollNo,CandidateName,FatherName,TestMarks,Gender,Category" & _
                " From P_FormSale Where SessionCode=" & byteSessionCode & " And FormSubmitted='Y' And  NameInListNo=0 And CourseCode=? And Part_Seq_No=" & PartSeqNo & _
                    " Order By TestMarks Desc,RollNo", con)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        dr = cmd.ExecuteReader

        '' Fill the student whose exam has been conducted 
        catCnt = 5 : totFilled = 0
        ' Open-merit pass: the top SheetLimit rows are taken whatever their category. AndAlso
        ' stops before reading another row once the limit is reached, so the second pass starts at
        ' the first row not taken.
        While totFilled < SheetLimit AndAlso dr.Read
            Grid.TextMatrix(catCnt, 0) = Trim(dr.GetString(0))
            Grid.TextMatrix(catCnt, 1) = dr.GetInt64(1)
            Grid.TextMatrix(catCnt, 3) = Trim(dr.GetString(6))
            Grid.TextMatrix(catCnt, 4) = Trim(dr.GetString(7))
            Grid.TextMatrix(catCnt, 5) = Trim(dr.GetString(0)) & dr.GetInt64(1)
            Grid.TextMatrix(catCnt, 6) = dr.GetInt64(2)
            Grid.TextMatrix(catCnt, 7) = dr.GetString(3)
            Grid.TextMatrix(catCnt, 8) = dr.GetString(4)
            ' Marks equal to G__MARKS_NUL show blank, G__MARKS_ABS shows "A", and any other value
            ' shows the number.
            If dr.GetInt16(5) = G__MARKS_NUL Then
                Grid.TextMatrix(catCnt, 9) = ""
            ElseIf dr.GetInt16(5) = G__MARKS_ABS Then
                Grid.TextMatrix(catCnt, 9) = "A"
            Else
                Grid.TextMatrix(catCnt, 9) = CStr(dr.GetInt16(5))
            End If
            seatUsed = dr.GetInt16(5)

            ' The grid keeps one spare empty row below the last candidate; it is dropped after
            ' both passes.
            Grid.Rows = Grid.Rows + 1
            catCnt = catCnt + 1 : enrl = enrl + 1
            totFilled = totFilled + 1

            ' if open category filled up than exit while
            If totFilled = SheetLimit Then Exit While
        End While

        ' fill candidate category above general
        totFilled = 0
        ' Non-General pass: the remaining rows are scanned in merit order. A candidate is added
        ' only if the category is in CatArr with seats left, which are then decremented. The loop
        ' ends when catTot candidates are placed or the rows run out, and other categories are
        ' skipped.
        While dr.Read
            If totFilled = catTot Then Exit While
            ilb = FindCat(dr.GetString(7))
            If ilb <> -1 Then
                If Val(CatArr(ilb, 1)) <> 0 Then
                    CatArr(ilb, 1) = Val(CatArr(ilb, 1)) - 1
                    Grid.TextMatrix(catCnt, 0) = Trim(dr.GetString(0))
                    Grid.TextMatrix(catCnt, 1) = dr.GetInt64(1)
                    Grid.TextMatrix(catCnt, 3) = Trim(dr.GetString(6))
                    Grid.TextMatrix(catCnt, 4) = Trim(dr.GetString(7))
                    Grid.TextMatrix(catCnt, 5) = Trim(dr.GetString(0)) & dr.GetInt64(1)
                    Grid.TextMatrix(catCnt, 6) = dr.GetInt64(2)
                    Grid.TextMatrix(catCnt, 7) = dr.GetString(3)
                    Grid.TextMatrix(catCnt, 8) = dr.GetString(4)
                    If dr.GetInt16(5) = G__MARKS_NUL Then
                        Grid.TextMatrix(catCnt, 9) = ""
                    ElseIf dr.GetInt16(5) = G__MARKS_ABS Then
                        Grid.TextMatrix(catCnt, 9) = "A"
                    Else
                        Grid.TextMatrix(catCnt, 9) = CStr(dr.GetInt16(5))
                    End If
                    Grid.Rows = Grid.Rows + 1
                    catCnt = catCnt + 1 : enrl = enrl + 1
                    totFilled = totFilled + 1
                End If
            End If
        End While

        cmd = Nothing : dr = Nothing
        ' The spare row is dropped only if at least one candidate was added. Otherwise row 5 stays
        ' as a blank row, which the empty-grid check in SaveData relies on.
        If catCnt > 5 Then Grid.Rows = Grid.Rows - 1

        ' Moves the current cell elsewhere and then back to the first non-fixed cell.
        Grid.Row = Grid.FixedRows - 2 : Grid.Col = Grid.FixedCols - 2
        Grid.Row = Grid.FixedRows : Grid.Col = Grid.FixedCols
        lblTot.Text = enrl

        con.Close()

    End Sub
    ''' <summary>
    ''' Linear search over CatArr rows 0 to iub minus 1 comparing trimmed names. It returns the
    ''' matching index or -1, and leaves the field ilb at that index or at iub.
    ''' </summary>
    Private Function FindCat(ByVal strCat As String) As Integer
        Dim i As Integer = -1
        ilb = 0
        While ilb < iub
            If Trim(strCat) = Trim(CatArr(ilb, 0)) Then
                i = ilb
                Exit While
            End If
            ilb = ilb + 1
        End While
        Return i
    End Function
    ''' <summary>
    ''' Reloads the candidates already stamped with the selected list number, in FillGrid's layout
    ''' and order but without seat limits, so a saved list can be reviewed, exported or cleared with
    ''' delete.
    ''' </summary>
    Private Sub ShowOldList()
        Dim cmd As OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim con As New OleDb.OleDbConnection
        Dim catCnt, enrl As Integer

        con.ConnectionString = ConString
        con.Open()

        Grid.Clear()
        Grid.Rows = 6 : Grid.Cols = 10
        Grid.RowHeight(0) = 0 : Grid.RowHeight(1) = 0 : Grid.RowHeight(2) = 0 : Grid.RowHeight(3) = 0

        Grid.ColWidth(0) = 0 : Grid.ColWidth(1) = 0 : Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 1000 : Grid.ColWidth(4) = 1000 : Grid.ColWidth(5) = 1700
        Grid.ColWidth(6) = 1300 : Grid.ColWidth(7) = 3000 : Grid.ColWidth(8) = 3000

        Grid.TextMatrix(4, 3) = "Gender"
        Grid.TextMatrix(4, 4) = "Category"
        Grid.TextMatrix(4, 5) = "Form Number"
        Grid.TextMatrix(4, 6) = "Roll Number"
        Grid.TextMatrix(4, 7) = "Candidate's Name"
        Grid.TextMatrix(4, 8) = "Father's Name"
        Grid.TextMatrix(4, 9) = "Obt. Marks"
        Grid.ColAlignment(9) = 3

        enrl = 0
        lblTot.Text = enrl

        If Trim(cmbCourseCode.Text) = "" Then con.Close() : Exit Sub

        cmd = New OleDb.OleDbCommand("Select FormNoPrefix,Form_No,RollNo,CandidateName,FatherName,TestMarks,Gender,Category" & _
                " From P_FormSale Where SessionCode=" & byteSessionCode & " And NameInListNo=? And CourseCode=? And Part_Seq_No=" & PartSeqNo & _
                    " Order By TestMarks Desc,RollNo", con)
        ' The list number is passed as the box text.
        cmd.Parameters.Add(New OleDb.OleDbParameter("@NameInListNo", lstListNo.Text))
        cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))

        dr = cmd.ExecuteReader

        catCnt = 5
        While dr.Read
            Grid.TextMatrix(catCnt, 0) = Trim(dr.GetString(0))
            Grid.TextMatrix(catCnt, 1) = dr.GetInt64(1)
            Grid.TextMatrix(catCnt, 3) = Trim(dr.GetString(6))
            Grid.TextMatrix(catCnt, 4) = Trim(dr.GetString(7))
            Grid.TextMatrix(catCnt, 5) = Trim(dr.GetString(0)) & dr.GetInt64(1)
            Grid.TextMatrix(catCnt, 6) = dr.GetInt64(2)
            Grid.TextMatrix(catCnt, 7) = dr.GetString(3)
            Grid.TextMatrix(catCnt, 8) = dr.GetString(4)
            If dr.GetInt16(5) = G__MARKS_NUL Then
                Grid.TextMatrix(catCnt, 9) = ""
            ElseIf dr.GetInt16(5) = G__MARKS_ABS Then
                Grid.TextMatrix(catCnt, 9) = "A"
            Else
                Grid.TextMatrix(catCnt, 9) = CStr(dr.GetInt16(5))
            End If

            Grid.Rows = Grid.Rows + 1
            catCnt = catCnt + 1 : enrl = enrl + 1
        End While

        cmd = Nothing : dr = Nothing
        If catCnt > 5 Then Grid.Rows = Grid.Rows - 1

        Grid.Row = Grid.FixedRows - 2 : Grid.Col = Grid.FixedCols - 2
        Grid.Row = Grid.FixedRows : Grid.Col = Grid.FixedCols
        lblTot.Text = enrl

        con.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Uses ByteOperation as it currently stands, which decides between stamping and clearing.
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
        ' AddNew permission is required for every operation, including delete, which also needs
        ' Delete permission.
        If Perm.AddNew <> "Y" Then
            MsgBox("You are not authorised to save merit list.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Delete <> "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete merit list.", MsgBoxStyle.Information)
            ByteOperation = GC__MODIFY
            Exit Sub
        End If

        Dim cmd As OleDb.OleDbCommand
        Dim con As New OleDb.OleDbConnection
        Dim tran As OleDb.OleDbTransaction
        Dim loopCount As Integer

        con.ConnectionString = ConString
        con.Open()

        ' validate 
        If Trim(cmbCourseCode.Text) = "" Then MsgBox("Course Code Should Not be Blank", MsgBoxStyle.Critical) : cmbCourseCode.Focus() : con.Close() : Exit Sub
        ' A grid with no candidates keeps only its blank first data row, so one such row with an
        ' empty form number column is treated as empty.
        If Grid.Rows <= Grid.FixedRows + 1 And Trim(Grid.TextMatrix(Grid.FixedRows, 5)) = "" Then MsgBox("There are no any candidates in selected course.", MsgBoxStyle.Critical) : cmbCourseCode.Focus() : con.Close() : Exit Sub

        ShowQuit(ByteOperation)
        ' Writes happen only when MYQUIT is YES after ShowQuit.
        If MYQUIT = YES Then

            ' Every row from the first non-fixed row to the last is updated in one transaction, so
            ' either the whole list is written or none of it.
            tran = con.BeginTransaction
            Try
                ' Add or modify writes the selected list number onto each form, matched by prefix,
                ' form number and session.
                If ByteOperation = GC__ADDNEW Or ByteOperation = GC__MODIFY Then
                    loopCount = Grid.FixedRows
                    While loopCount < Grid.Rows
                        cmd = New OleDb.OleDbCommand("Update P_FormSale Set NameInListNo=? Where FormNoPrefix=? And Form_No=? And SessionCode=" & byteSessionCode & "", con)
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@NameInListNo", lstListNo.Text))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@FormNoPrefix", Trim(Grid.TextMatrix(loopCount, 0))))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@Form_No", Grid.TextMatrix(loopCount, 1)))
                        cmd.Transaction = tran
                        cmd.ExecuteNonQuery()
                        loopCount = loopCount + 1
                    End While

                ElseIf ByteOperation = GC__DELETE Then
                    loopCount = Grid.FixedRows
                    While loopCount < Grid.Rows
                        cmd = New OleDb.OleDbCommand("Update P_FormSale Set NameInListNo=0 Where FormNoPrefix=? And Form_No=? And SessionCode=" & byteSessionCode & "", con)
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@FormNoPrefix", Trim(Grid.TextMatrix(loopCount, 0))))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@Form_No", Grid.TextMatrix(loopCount, 1)))
                        cmd.Transaction = tran
                        cmd.ExecuteNonQuery()
                        loopCount = loopCount + 1
                    End While
                End If

                tran.Commit()
                con.Close()

            Catch ex As Exception
                ' On any failure the error is shown and the whole batch is rolled back.
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                tran.Rollback()
                con.Close()
            End Try
            ' In both outcomes the form closes and ShowAdmissionMeritList is called with
            ' GC__ADDNEW.
            Me.Close()
            ShowAdmissionMeritList(GC__ADDNEW)
            Exit Sub
        End If

        ' Without confirmation nothing is written, and a pending delete mode is reset so the next
        ' Save does not clear the list.
        con.Close()
        If ByteOperation = GC__DELETE Then
            ByteOperation = GC__MODIFY
        End If

    End Sub
    ''' <summary>
    ''' Copies the visible grid columns 3 to 9 into a new workbook as sheet columns A to G, with
    ''' four title rows above and a total below.
    ''' </summary>
    Private Sub cmdSendToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSendToExcel.Click
        If Perm.Print <> "Y" Then
            MsgBox("You are not authorised to print the merit list.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim appXL As New Excel.Application
        Dim ColWidth, Row, Col As Long
        Dim RowIndex As Long

        With appXL
            .Caption = "Admission Merit List"
            .Workbooks.Add()
            ' ColWidth holds the character code of the sheet column letter, starting at 65 for
            ' "A". Each grid width is divided by 100, so 3000 becomes 30.
            ColWidth = 65
            Row = 3
            While Row < Grid.Cols
                appXL.Cells.Range(Trim(Chr(ColWidth)) & "4").ColumnWidth = CInt(Grid.ColWidth(Row) / 100)
                ColWidth = ColWidth + 1 : Row = Row + 1
            End While

            ' After the loop the code is one past the last column, so stepping back gives the last
            ' letter; titles are merged from D to that letter.
            ColWidth = ColWidth - 1
            ' Institute Name
            appXL.Cells.Range("D1:" & Trim(Chr(ColWidth)) & "1").Merge()
            appXL.Cells.Range("D1").Value = G__COMPANYNAME
            appXL.Cells.Range("D1:" & Trim(Chr(ColWidth)) & "1").Font.Size = 14
            appXL.Cells.Range("D1:" & Trim(Chr(ColWidth)) & "1").Font.Bold = True
            appXL.Cells.Range("D1:" & Trim(Chr(ColWidth)) & "1").HorizontalAlignment = 3

            ' Session Name
            appXL.Cells.Range("D2:" & Trim(Chr(ColWidth)) & "2").Merge()
            appXL.Cells.Range("D2").Value = "Session : " & lblSession.Text
            appXL.Cells.Range("D2:" & Trim(Chr(ColWidth)) & "2").Font.Size = 14
            appXL.Cells.Range("D2:" & Trim(Chr(ColWidth)) & "2").Font.Bold = True
            appXL.Cells.Range("D2:" & Trim(Chr(ColWidth)) & "2").HorizontalAlignment = 3

            ' Course Name
            appXL.Cells.Range("D3:" & Trim(Chr(ColWidth)) & "3").Merge()
            appXL.Cells.Range("D3").Value = Trim(txtCourseName.Text) & " "
            appXL.Cells.Range("D3:" & Trim(Chr(ColWidth)) & "3").Font.Size = 14
            appXL.Cells.Range("D3:" & Trim(Chr(ColWidth)) & "3").Font.Bold = True
            appXL.Cells.Range("D3:" & Trim(Chr(ColWidth)) & "3").HorizontalAlignment = 3

            appXL.Cells.Range("D4:" & Trim(Chr(ColWidth)) & "4").Merge()
            appXL.Cells.Range("D4").Value = "Admission Merit List Number - " & lstListNo.Text
            appXL.Cells.Range("D4:" & Trim(Chr(ColWidth)) & "4").Font.Size = 14
            appXL.Cells.Range("D4:" & Trim(Chr(ColWidth)) & "4").Font.Bold = True
            appXL.Cells.Range("D4:" & Trim(Chr(ColWidth)) & "4").HorizontalAlignment = 3

            appXL.Cells.Range("A5:" & Trim(Chr(ColWidth)) & "5").Font.Size = 10
            appXL.Cells.Range("A5:" & Trim(Chr(ColWidth)) & "5").Font.Bold = True


            ' Grid row 4 (the header) goes to sheet row 5 and candidate rows follow. Example:
            ' Grid.Rows 8 writes sheet rows 5 to 8, leaves RowIndex at 9, puts the total in A10
            ' and borders A5:G8.
            RowIndex = 5
            Row = 4
            While Row < Grid.Rows
                ColWidth = 65
                Col = 3
                While Col < Grid.Cols
                    appXL.Cells.Range(Trim(Chr(ColWidth)) & Trim(RowIndex.ToString)).Value = Trim(Grid.TextMatrix(Row, Col))
                    ColWidth = ColWidth + 1 : Col = Col + 1
                End While

                RowIndex = RowIndex + 1 : Row = Row + 1
            End While

            ' The total goes one blank row below the last written row.
            appXL.Cells.Range("A" & Trim((RowIndex + 1).ToString)).Value = Trim(Label3.Text) & " " & Trim(lblTot.Text)
            appXL.Cells.Range("A" & Trim((RowIndex + 1).ToString)).Font.Size = 11
            appXL.Cells.Range("A" & Trim((RowIndex + 1).ToString)).Font.Bold = True

            ' Steps back to the last written row and the last column letter so the border covers
            ' only the header and candidates.
            RowIndex = RowIndex - 1 : ColWidth = ColWidth - 1
            ' Box for printing
            appXL.Cells.Range("A5:" & Trim(Chr(ColWidth)) & Trim(RowIndex.ToString)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            .Visible = True

        End With

    End Sub
    Private Sub cmdShowRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowRec.Click
        ' Recomputes a fresh list from unassigned candidates for the chosen course.
        FillGrid()
    End Sub
    Private Sub cmdShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowList.Click
        ' Shows the candidates already saved under the selected list number.
        ShowOldList()
    End Sub
End Class
