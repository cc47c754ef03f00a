' Builds enrolment summaries in Excel from the session, course, part, enrolment-type, status and
' fee filters chosen on the form. On load the form fills its session and course combos, and
' picking a course refills that tab's part combo. The send button runs CatSummary or
' SubjectSummary depending on the selected tab. Both turn the filters into SQL fragment strings
' and pass them, with the session text and fee flag, to the shared count helpers once per row and
' gender. The two tabs keep separate course/part combos but share the enrolment-type, status and
' fee controls, and every handler opens and closes its own connection built from ConString.
Imports System.Data.OleDb

Public Class frmSummary
    ''' <summary>
    ''' Set whenever the session combo changes; both reports read cmbSessionCode.Text directly
    ''' rather than this field.
    ''' </summary>
    Dim SessionCode As Byte
    Dim strCond As String
    Private Sub frmSummary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim ConnectionLocal As New OleDbConnection
        ConnectionLocal.ConnectionString = ConString
        ConnectionLocal.Open()
        Dim CommandLocal As OleDbCommand
        Dim DataReaderLocal As OleDbDataReader
        Me.MdiParent = MDIParent1
        CommandLocal = New OleDbCommand("Select SessionCode From P_Session", ConnectionLocal)
        DataReaderLocal = CommandLocal.ExecuteReader()
        While DataReaderLocal.Read
            ' Session codes are read as a byte column; Trim turns each byte into its text form for
            ' the combo.
            cmbSessionCode.Items.Add(Trim(DataReaderLocal.GetByte(0)))
        End While
        DataReaderLocal.Close()
        CommandLocal = Nothing
        DataReaderLocal = Nothing
        CommandLocal = New OleDbCommand("Select CourseCode From P_Course Where Active='Y'", ConnectionLocal)
        DataReaderLocal = CommandLocal.ExecuteReader()
        cmbCourseCode.Items.Clear()
        cmbCourseCode1.Items.Clear()
        ' "All" goes in first as the no-filter entry; the reports compare the combo text against
        ' "All" to decide whether to add a course or part condition.
        cmbCourseCode.Items.Add("All")
        cmbCourseCode1.Items.Add("All")
        While DataReaderLocal.Read
            cmbCourseCode.Items.Add(Trim(DataReaderLocal.GetString(0)))
            cmbCourseCode1.Items.Add(Trim(DataReaderLocal.GetString(0)))
        End While
        cmbCourseCode.Text = "All"
        cmbCourseCode1.Text = "All"
        cmbEnrollmentType.Text = "All"
        CommandLocal = Nothing
        DataReaderLocal = Nothing
        ' Starts on the current session from the globals, and sets the description label directly
        ' from the matching global.
        cmbSessionCode.Text = Trim(G__CUR_SESSIONCODE)
        lblSessionDesc.Text = G__CUR_SESSIONDESC
        ConnectionLocal.Close()
    End Sub

    Private Sub frmSummary_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyPressed As Short
        ' Keys.Escape (27) and Keys.Enter (13) equal the Asc codes of the Esc and carriage-return
        ' characters, so the character code can be compared with the Keys values.
        KeyPressed = Asc(e.KeyChar)
        If KeyPressed = Keys.Escape Then      'Esc
            ExitPoint()
        ElseIf KeyPressed = Keys.Enter Then   'Enter
            ' Enter is turned into a Tab keystroke so it moves focus to the next control.
            SendKeys.Send("{TAB}")
        End If

        e.KeyChar = Chr(KeyPressed)

        ' The code is written back unchanged, so a key is swallowed only when its code is zero.
        If KeyPressed = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbSessionCode_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSessionCode.SelectedValueChanged
        ' CByte raises an exception if the text is not a whole number from 0 to 255.
        lblSessionDesc.Text = GetSessionDesciption(CByte(cmbSessionCode.Text))
        SessionCode = CByte(cmbSessionCode.Text)
    End Sub
    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim ConnectionLocal As New OleDbConnection
        ConnectionLocal.ConnectionString = ConString
        ConnectionLocal.Open()
        Dim CommandLocal As OleDbCommand
        Dim DataReaderLocal As OleDbDataReader
        ' An empty course text leaves the description and the part list as they are.
        If Trim(cmbCourseCode.Text) <> "" Then
            txtCourseDescription.Text = GetCourseDescToCourseCode(cmbCourseCode.Text)
            ' OleDb binds "?" placeholders by position, so the parameter name does not matter.
            CommandLocal = New OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", ConnectionLocal)
            CommandLocal.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            DataReaderLocal = CommandLocal.ExecuteReader
            cmbPart.Items.Clear()
            cmbPart.Items.Add("All")
            While DataReaderLocal.Read
                cmbPart.Items.Add(Trim(DataReaderLocal.GetString(0)))
            End While
            ' Each course change resets the part filter to "All".
            cmbPart.Text = "All"
        End If
        ConnectionLocal.Close()
    End Sub

    Private Sub cmbCourseCode1_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCourseCode1.SelectedValueChanged
        Dim ConnectionLocal As New OleDbConnection
        ConnectionLocal.ConnectionString = ConString
        ConnectionLocal.Open()
        Dim CommandLocal As OleDbCommand
        Dim DataReaderLocal As OleDbDataReader
        If Trim(cmbCourseCode1.Text) <> "" Then
            txtCourseDescription1.Text = GetCourseDescToCourseCode(cmbCourseCode1.Text)
            ' Same as the tab-one handler, but feeds the subject tab's own description and part
            ' combo.
            CommandLocal = New OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", ConnectionLocal)
            CommandLocal.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode1.Text)))
            DataReaderLocal = CommandLocal.ExecuteReader
            cmbPart1.Items.Clear()
            cmbPart1.Items.Add("All")
            While DataReaderLocal.Read
                cmbPart1.Items.Add(Trim(DataReaderLocal.GetString(0)))
            End While
            cmbPart1.Text = "All"
        End If
        ConnectionLocal.Close()
    End Sub

    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        ' The report is chosen by the selected tab's Name; TabPage3 has no report, so sending from
        ' it does nothing.
        If Trim(TabControl1.SelectedTab.Name) = "TabPage1" Then
            ShowWaitWindow()
            CatSummary()
            HideWaitWindow()
        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage2" Then
            ShowWaitWindow()
            SubjectSummary()
            HideWaitWindow()
        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage3" Then
        End If
    End Sub
    Private Sub CatSummary()
        ' Each run starts a new Excel instance, which stays hidden until the sheet is filled.
        Dim ExcelObj As New Excel.Application
        ' Holds up to 51 category names (indexes 0 to 50); a 52nd active category would raise
        ' IndexOutOfRangeException when stored.
        Dim CategoryMaster(50) As String
        Dim MSeq As Integer
        ' Despite the name, MTotal sums male plus female across all parts and becomes the grand
        ' total in column F.
        Dim MTotal As Integer
        Dim MGrandTotal As Integer
        Dim FGrandTotal As Integer
        Dim ConnectionLocal As New OleDbConnection
        ConnectionLocal.ConnectionString = ConString
        ConnectionLocal.Open()
        ' The Finally only closes the connection; the Excel instance is left open either way.
        Try
        MGrandTotal = 0
        FGrandTotal = 0
        MTotal = 0
        Dim PartCondition As String
        PartCondition = ""
        If Trim(cmbCourseCode.Text) <> "All" Then
            ' Single quotes are doubled so the course code stays a valid SQL string literal.
            PartCondition += " And P_Course_Part.CourseCode='" & Trim(cmbCourseCode.Text).Replace("'", "''") & "' "
        End If
        If Trim(cmbPart.Text) <> "All" Then
            ' The part's sequence number, looked up from the course and part text, goes into the
            ' query unquoted, as a number.
            PartCondition += " And Part_Seq_No=" & GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text) & ""
        End If
        Dim CommandLocal As OleDbCommand
        Dim DataReaderLocal As OleDbDataReader
        MSeq = 0
        ' Ordering by SeqNo fixes the order of the category rows under each part; MSeq ends as the
        ' number of active categories.
        CommandLocal = New OleDbCommand("Select SeqNo,CategoryName From P_Category Where Active='Y' Order By SeqNo", ConnectionLocal)
        DataReaderLocal = CommandLocal.ExecuteReader()
        While DataReaderLocal.Read
            CategoryMaster(MSeq) = DataReaderLocal.GetString(1)
            MSeq = MSeq + 1
        End While
        CommandLocal = Nothing
        DataReaderLocal = Nothing
        ExcelObj.Caption = "Category Summary"
        ExcelObj.Workbooks.Add()
        ExcelObj.Cells.Range("A1:F1").Merge()
        ExcelObj.Cells.Range("A1").Value = G__COMPANYNAME
        ExcelObj.Cells.Range("A1:F1").Font.Size = 18
        ExcelObj.Cells.Range("A1:F1").Font.Bold = True
        ExcelObj.Cells.Range("A1:F1").HorizontalAlignment = 3
        ExcelObj.Cells.Range("A2:F2").Merge()
        ExcelObj.Cells.Range("A2").Value = "Category Summary"
        ExcelObj.Cells.Range("A2:F2").Font.Size = 16
        ExcelObj.Cells.Range("A2:F2").Font.Bold = True
        ExcelObj.Cells.Range("A2:F2").HorizontalAlignment = 3
        ExcelObj.Cells.Range("A3:F3").Merge()
        ExcelObj.Cells.Range("A3").Value = "In Session: " & Trim(lblSessionDesc.Text)
        ExcelObj.Cells.Range("A3:F3").Font.Size = 16
        ExcelObj.Cells.Range("A3:F3").Font.Bold = True
        ExcelObj.Cells.Range("A3:F3").HorizontalAlignment = 3
        ExcelObj.Cells.Range("A4").Value = "Course"
        ExcelObj.Cells.Range("A4").ColumnWidth = 25
        ExcelObj.Cells.Range("B4").Value = "Part"
        ExcelObj.Cells.Range("B3").ColumnWidth = 10
        ExcelObj.Cells.Range("C4").Value = "Category"
        ExcelObj.Cells.Range("C4").ColumnWidth = 13
        ExcelObj.Cells.Range("D4").Value = "Male"
        ExcelObj.Cells.Range("D4").ColumnWidth = 10
        ExcelObj.Cells.Range("E4").Value = "Female"
        ExcelObj.Cells.Range("E4").ColumnWidth = 10
        ExcelObj.Cells.Range("F4").Value = "Total"
        ExcelObj.Cells.Range("F4").ColumnWidth = 10
        ExcelObj.Cells.Range("A4:F4").Font.Size = 12
        ExcelObj.Cells.Range("A4:F4").Font.Bold = True
        ' Count is the next sheet row to write; data starts on row 5, under the headers on row 4.
        Dim Count As Long
        Count = 5
        Dim EnrollmentTypeCondition As String
        Dim NoOfMaleStudents, NoOfFeMaleStudents As Integer
        EnrollmentTypeCondition = ""
        If Trim(cmbEnrollmentType.Text) <> "All" Then
            EnrollmentTypeCondition += " And EnrollmentType='" & Trim(cmbEnrollmentType.Text).Replace("'", "''") & "' "
        End If
        ' The group opens with Status='a' as its first term so each checked box can append its own
        ' "Or" clause; for example, with only Left checked the fragment is " And (Status='a' Or
        ' (Status='Left' And ... Not In ...)) ".
        If chkContinue.Checked = True Or chkLeft.Checked = True Or chkFail.Checked = True Or chkComplete.Checked = True Then
            EnrollmentTypeCondition += " And (Status='a'"
            If chkContinue.Checked = True Then
                ' Continue also counts a student of any other status who has a P_StudentInPart row
                ' in a later session; the session text is put in unquoted as a number.
                EnrollmentTypeCondition += " Or Status='Continue' Or (Status<>'Continue' And P_Student.Registration_No In (Select Registration_No From P_StudentInPart Where Registration_No=P_Student.Registration_No And SessionCode>" & cmbSessionCode.Text & "))"
            End If
            If chkLeft.Checked = True Then
                ' Left, Fail and Complete match only students with no P_StudentInPart row in a
                ' session after the selected one.
                EnrollmentTypeCondition += " Or (Status='Left' And P_Student.Registration_No Not In (Select Registration_No From P_StudentInPart Where Registration_No=P_Student.Registration_No And SessionCode>" & cmbSessionCode.Text & "))"
            End If
            If chkFail.Checked = True Then
                EnrollmentTypeCondition += " Or (Status='Fail' And P_Student.Registration_No Not In (Select Registration_No From P_StudentInPart Where Registration_No=P_Student.Registration_No And SessionCode>" & cmbSessionCode.Text & "))"
            End If
            If chkComplete.Checked = True Then
                EnrollmentTypeCondition += " Or (Status='Complete' And P_Student.Registration_No Not In (Select Registration_No From P_StudentInPart Where Registration_No=P_Student.Registration_No And SessionCode>" & cmbSessionCode.Text & "))"
            End If
            EnrollmentTypeCondition += ") "
        End If
        Dim SubmittedFeeCondition As Boolean
        SubmittedFeeCondition = False
        If isFeeSubmitted.Checked Then
            SubmittedFeeCondition = True
        End If
        ' Only active courses are read, narrowed by PartCondition and ordered by course and then
        ' part sequence, which sets the order of the report's blocks.
        CommandLocal = New OleDbCommand("Select Course_Desc,Part,P_Course_Part.CourseCode,Part_Seq_No From P_Course,P_Course_Part Where P_Course.CourseCode=P_Course_Part.CourseCode And Active='Y' " & PartCondition & " Order By P_Course_Part.CourseCode,Part_Seq_No", ConnectionLocal)
        DataReaderLocal = CommandLocal.ExecuteReader
        While DataReaderLocal.Read
            'Updating the Course Description
            ExcelObj.Cells.Range("A" & Trim(Count)).Value = Trim(DataReaderLocal.GetString(0))

            'Updating the Part Info
            ExcelObj.Cells.Range("B" & Trim(Count)).Value = Trim(DataReaderLocal.GetString(1))

            ' Part totals reset for each course part, while the grand totals go on across parts.
            Dim EachPartMTotal, EachPartFTotal, EachPartTotal As Integer
            EachPartMTotal = 0
            EachPartFTotal = 0
            EachPartTotal = 0
            ' Each part takes MSeq category rows plus one subtotal row; for example 3 parts and 4
            ' categories fill rows 5 to 19 and put the grand total on row 20.
            For I As Integer = 0 To MSeq - 1
                'Category Name of Category in the Category Master
                ExcelObj.Cells.Range("C" & Trim(Count)).Value = Trim(CategoryMaster(I))

                'No of Students Male
                NoOfMaleStudents = GetNoOfStudentsInCat(cmbSessionCode.Text, DataReaderLocal.GetString(2), DataReaderLocal.GetByte(3), CategoryMaster(I), "Male", EnrollmentTypeCondition, SubmittedFeeCondition)
                ExcelObj.Cells.Range("D" & Trim(Count)).Value = NoOfMaleStudents
                EachPartMTotal += NoOfMaleStudents
                MGrandTotal += NoOfMaleStudents

                'No of Students Female
                NoOfFeMaleStudents = GetNoOfStudentsInCat(cmbSessionCode.Text, DataReaderLocal.GetString(2), DataReaderLocal.GetByte(3), CategoryMaster(I), "Female", EnrollmentTypeCondition, SubmittedFeeCondition)
                ExcelObj.Cells.Range("E" & Trim(Count)).Value = NoOfFeMaleStudents
                EachPartFTotal += NoOfFeMaleStudents
                FGrandTotal += NoOfFeMaleStudents

                'Total No of Students
                Dim TempNoOfStudents As Integer
                TempNoOfStudents = NoOfMaleStudents + NoOfFeMaleStudents
                ExcelObj.Cells.Range("F" & Trim(Count)).Value = TempNoOfStudents
                EachPartTotal += TempNoOfStudents
                MTotal += TempNoOfStudents

                Count += 1
            Next 'for Total Categories
            ExcelObj.Cells.Range("C" & Trim(Count)).Value = "Sub Total->"
            ExcelObj.Cells.Range("D" & Trim(Count)).Value = EachPartMTotal
            ExcelObj.Cells.Range("E" & Trim(Count)).Value = EachPartFTotal
            ExcelObj.Cells.Range("F" & Trim(Count)).Value = EachPartTotal
            ExcelObj.Cells.Range("C" & Trim(Count) & ":F" & Trim(Count)).Font.Bold = True
            Count += 1
        End While


        ' The grand total goes on the row just after the last subtotal, or on row 5 if no course
        ' part matched.
        ExcelObj.Cells.Range("C" & Trim(Count)).Value = "Grand Total->"
        ExcelObj.Cells.Range("D" & Trim(Count)).Value = MGrandTotal
        ExcelObj.Cells.Range("E" & Trim(Count)).Value = FGrandTotal
        ExcelObj.Cells.Range("F" & Trim(Count)).Value = MTotal
        ExcelObj.Cells.Range("C" & Trim(Count) & ":F" & Trim(Count)).Font.Bold = True
        ' Borders cover everything from the title rows down to the grand total row.
        ExcelObj.Cells.Range("A1:F" & Trim(Count)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
        CommandLocal = Nothing
        DataReaderLocal = Nothing
        ' Excel is made visible only after every row has been written.
        ExcelObj.Visible = True
        Finally
        ConnectionLocal.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Lists each part's active subjects with male, female and total counts, using the second tab's
    ''' course and part combos.
    ''' </summary>
    Private Sub SubjectSummary()
        Dim ExcelObj As New Excel.Application
        Dim SubjectCount As Integer
        Dim ConnectionLocal As New OleDbConnection
        ConnectionLocal.ConnectionString = ConString
        ConnectionLocal.Open()
        Dim PartCondition As String
        PartCondition = ""
        ' This report filters on cmbCourseCode1 and cmbPart1, not on the category tab's combos.
        If Trim(cmbCourseCode1.Text) <> "All" Then
            PartCondition += " And P_Course_Part.CourseCode='" & Trim(cmbCourseCode1.Text).Replace("'", "''") & "' "
        End If
        If Trim(cmbPart1.Text) <> "All" Then
            PartCondition += " And Part_Seq_No=" & GetPartSeqNo(cmbCourseCode1.Text, cmbPart1.Text) & ""
        End If
        Dim CommandLocal, CommandLocal1 As OleDbCommand
        Dim DataReaderLocal, DataReaderLocal1 As OleDbDataReader

        ' Setting title of the sheet
        ExcelObj.Caption = "Subject Summary"
        ExcelObj.Workbooks.Add()
        ExcelObj.Cells.Range("A1:F1").Merge()
        ExcelObj.Cells.Range("A1").Value = G__COMPANYNAME
        ExcelObj.Cells.Range("A1:F1").Font.Size = 18
        ExcelObj.Cells.Range("A1:F1").Font.Bold = True
        ExcelObj.Cells.Range("A1:F1").HorizontalAlignment = 3
        ExcelObj.Cells.Range("A2:F2").Merge()
        ExcelObj.Cells.Range("A2").Value = "Subject Summary"
        ExcelObj.Cells.Range("A2:F2").Font.Size = 16
        ExcelObj.Cells.Range("A2:F2").Font.Bold = True
        ExcelObj.Cells.Range("A2:F2").HorizontalAlignment = 3
        ExcelObj.Cells.Range("A3:F3").Merge()
        ExcelObj.Cells.Range("A3").Value = "In Session: " & Trim(lblSessionDesc.Text)
        ExcelObj.Cells.Range("A3:F3").Font.Size = 16
        ExcelObj.Cells.Range("A3:F3").Font.Bold = True
        ExcelObj.Cells.Range("A3:F3").HorizontalAlignment = 3
        ExcelObj.Cells.Range("A4").Value = "Course"
        ExcelObj.Cells.Range("A4").ColumnWidth = 25
        ExcelObj.Cells.Range("B4").Value = "Part"
        ExcelObj.Cells.Range("B3").ColumnWidth = 10
        ExcelObj.Cells.Range("C4").Value = "Subject"
        ExcelObj.Cells.Range("C4").ColumnWidth = 30
        ExcelObj.Cells.Range("D4").Value = "Male"
        ExcelObj.Cells.Range("D4").ColumnWidth = 10
        ExcelObj.Cells.Range("E4").Value = "Female"
        ExcelObj.Cells.Range("E4").ColumnWidth = 10
        ExcelObj.Cells.Range("F4").Value = "Total"
        ExcelObj.Cells.Range("F4").ColumnWidth = 10
        ExcelObj.Cells.Range("A4:F4").Font.Size = 12
        ExcelObj.Cells.Range("A4:F4").Font.Bold = True
        Dim Count As Long
        Count = 5
        Dim EnrollmentTypeCondition As String
        Dim NoOfMaleStudents, NoOfFeMaleStudents As Integer
        EnrollmentTypeCondition = ""
        If Trim(cmbEnrollmentType.Text) <> "All" Then
            EnrollmentTypeCondition += " And EnrollmentType='" & Trim(cmbEnrollmentType.Text).Replace("'", "''") & "' "
        End If
        If chkContinue.Checked = True Or chkLeft.Checked = True Or chkFail.Checked = True Or chkComplete.Checked = True Then
            ' Unlike the category report, status here is a plain IN list with no later-session
            ' test; for example, with Left and Fail checked it adds " And Status
            ' In('a','Left','Fail') ".
            EnrollmentTypeCondition += " And Status In('a'"
            If chkContinue.Checked = True Then
                EnrollmentTypeCondition += ",'Continue'"
            End If
            If chkLeft.Checked = True Then
                EnrollmentTypeCondition += ",'Left'"
            End If
            If chkFail.Checked = True Then
                EnrollmentTypeCondition += ",'Fail'"
            End If
            If chkComplete.Checked = True Then
                EnrollmentTypeCondition += ",'Complete'"
            End If
            EnrollmentTypeCondition += ") "
        End If

        Dim SubmittedFeeCondition As Boolean
        SubmittedFeeCondition = False
        If isFeeSubmitted.Checked Then
            SubmittedFeeCondition = True
        End If
        CommandLocal = New OleDbCommand("Select Course_Desc,Part,P_Course_Part.CourseCode,Part_Seq_No From P_Course,P_Course_Part Where P_Course.CourseCode=P_Course_Part.CourseCode And Active='Y' " & PartCondition & " Order By P_Course_Part.CourseCode,Part_Seq_No", ConnectionLocal)
        DataReaderLocal = CommandLocal.ExecuteReader
        While DataReaderLocal.Read
            'Updating the Course Description
            ExcelObj.Cells.Range("A" & Trim(Count)).Value = Trim(DataReaderLocal.GetString(0))

            'Updating the Part Info
            ExcelObj.Cells.Range("B" & Trim(Count)).Value = Trim(DataReaderLocal.GetString(1))

            Dim EachPartMTotal, EachPartFTotal, EachPartTotal As Integer
            EachPartMTotal = 0
            EachPartFTotal = 0
            EachPartTotal = 0
            ' The subject query runs on the same connection while the outer part reader is still
            ' open, once for each course part.
            CommandLocal1 = New OleDbCommand("Select SeqNo,SubjectCode,SubjectName From P_Course_Subject Where IsActive='Y' And CourseCode=? And Part_Seq_No=? Order By SeqNo", ConnectionLocal)
            CommandLocal1.Parameters.Add(New OleDbParameter("@CourseCode", Trim(DataReaderLocal.GetString(2))))
            ' The second placeholder takes the part sequence by position despite its name; Trim
            ' turns the byte into text.
            CommandLocal1.Parameters.Add(New OleDbParameter("@CourseCode", Trim(DataReaderLocal.GetByte(3))))
            DataReaderLocal1 = CommandLocal1.ExecuteReader()
            While DataReaderLocal1.Read
                'Name of Subject 
                ExcelObj.Cells.Range("C" & Trim(Count)).Value = Trim(DataReaderLocal1.GetString(2))

                'No of Students Male in a Subject
                NoOfMaleStudents = GetNoOfStudentsInSubject(cmbSessionCode.Text, DataReaderLocal.GetString(2), DataReaderLocal.GetByte(3), DataReaderLocal1.GetString(1), "Male", EnrollmentTypeCondition, SubmittedFeeCondition)
                ExcelObj.Cells.Range("D" & Trim(Count)).Value = NoOfMaleStudents
                EachPartMTotal += NoOfMaleStudents

                'No of Students Female in a Subject
                NoOfFeMaleStudents = GetNoOfStudentsInSubject(cmbSessionCode.Text, DataReaderLocal.GetString(2), DataReaderLocal.GetByte(3), DataReaderLocal1.GetString(1), "Female", EnrollmentTypeCondition, SubmittedFeeCondition)
                ExcelObj.Cells.Range("E" & Trim(Count)).Value = NoOfFeMaleStudents
                EachPartFTotal += NoOfFeMaleStudents

                'Total No of Students
                Dim TempNoOfStudents As Integer
                TempNoOfStudents = NoOfMaleStudents + NoOfFeMaleStudents
                ExcelObj.Cells.Range("F" & Trim(Count)).Value = TempNoOfStudents
                EachPartTotal += TempNoOfStudents

                Count += 1
                ' SubjectCount counts every subject row written.
                SubjectCount += 1
            End While
            ' The inner reader is closed before the next part builds a new subject command.
            DataReaderLocal1.Close()
            CommandLocal1 = Nothing
            DataReaderLocal1 = Nothing
            ' A subtotal row is written even when a part has no subjects, which then shows zeros.
            ExcelObj.Cells.Range("C" & Trim(Count)).Value = "Sub Total->"
            ExcelObj.Cells.Range("D" & Trim(Count)).Value = EachPartMTotal
            ExcelObj.Cells.Range("E" & Trim(Count)).Value = EachPartFTotal
            ExcelObj.Cells.Range("F" & Trim(Count)).Value = EachPartTotal
            ExcelObj.Cells.Range("C" & Trim(Count) & ":F" & Trim(Count)).Font.Bold = True
            Count += 1


        End While
        ' No grand total row is written here, so borders end at Count - 1, the last subtotal row;
        ' with no matching parts that is the header row 4.
        ExcelObj.Cells.Range("A1:F" & Trim(Count - 1)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
        CommandLocal = Nothing
        DataReaderLocal = Nothing
        ExcelObj.Visible = True
        ConnectionLocal.Close()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ' The exit button uses the same close path as the Esc key.
        ExitPoint()
    End Sub
End Class
