' Builds two Excel reports for a chosen session: a roster of one course part that lists each
' student's chosen subjects by semester, and a list of students who chose any of the subjects
' ticked in lstSubjects. Loading the form fills the session and course combos and the subject
' checklist, picking a course fills the part combo, and cmdSend runs the report for the selected
' tab. Both reports use the same filters: the session code written into the SQL, enrollment type
' as a positional OleDb parameter, the status checkboxes, and an optional fee-voucher subquery.
' MakeSubjectList must run before the second report's query because it rebuilds PartNumList, which
' that query reads.
Imports System.Data
Imports System.Data.OleDb
Imports Intact
Imports Excel = Microsoft.Office.Interop.Excel

Public Class frmSubjectOpted
    ''' <summary>
    ''' Set by the cmbSessionCode SelectedValueChanged handler; only the fee-submitted condition
    ''' reads it, while the other session conditions convert the combo text again with CByte.
    ''' </summary>
    Dim SessionCode As Byte
    Private strCond As String
    ''' <summary>
    ''' Comma list of part sequence numbers ending in "0", rebuilt by each MakeSubjectList call and
    ''' placed unquoted inside the IN clause of the subject report query.
    ''' </summary>
    Dim PartNumList As String

    ''' <summary>
    ''' One connection serves both lookups and is closed before FillSujectList, which opens its own.
    ''' </summary>
    Private Sub frmSubjectOpted_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Cn As Object
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Cn = New OleDbConnection
        Cn.ConnectionString = ConString
        Cn.Open()

        Me.MdiParent = MDIParent1

        cmd = New OleDbCommand("Select SessionCode From P_Session", Cn)
        dr = cmd.ExecuteReader
        While dr.Read
            ' Session codes are read as bytes and stored as text, so later CByte conversions of
            ' the combo text can succeed.
            cmbSessionCode.Items.Add(Trim(dr.GetByte(0)))
        End While
        cmd = Nothing
        dr = Nothing


        cmd = New OleDbCommand("Select CourseCode From P_Course Where Active='Y'", Cn)
        dr = cmd.ExecuteReader
        cmbCourseCode.Items.Clear()
        While dr.Read
            cmbCourseCode.Items.Add(Trim(dr.GetString(0)))
        End While
        ' "All" is the value that leaves out the EnrollmentType condition and its parameter in
        ' both reports.
        cmbEnrollmentType.Text = "All"
        cmd = Nothing
        dr = Nothing

        ' Selects the current session from the global values so a report can run without choosing
        ' one.
        cmbSessionCode.Text = Trim(G__CUR_SESSIONCODE)
        lblSessionDesc.Text = G__CUR_SESSIONDESC

        Cn.Close()

        FillSujectList()

    End Sub

    ''' <summary>
    ''' Enter is turned into Tab so the Enter key moves focus between fields, and Escape closes the
    ''' form.
    ''' </summary>
    Private Sub frmSubjectOpted_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim nKeyAscii As Short = Asc(e.KeyChar)

        Select Case nKeyAscii
            Case Keys.Enter
                SendKeys.Send("{TAB}")
            Case Keys.Escape
                ExitPoint()
        End Select
        e.KeyChar = Chr(nKeyAscii)

        If (nKeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Assigning the text to the Byte field converts it implicitly, which only works for numeric
    ''' text from 0 to 255.
    ''' </summary>
    Private Sub cmbSessionCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSessionCode.SelectedValueChanged
        lblSessionDesc.Text = GetSessionDesciption(cmbSessionCode.Text)
        SessionCode = cmbSessionCode.Text
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    ''' <summary>
    ''' A blank course leaves the part list as it was; otherwise the parts are reloaded for that
    ''' course, with the code passed as a positional parameter.
    ''' </summary>
    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim cn As Object
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        cn = New OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()

        If Trim(cmbCourseCode.Text) <> "" Then
            txtCourseDescription.Text = GetCourseDescToCourseCode(cmbCourseCode.Text)

            cmd = New OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", cn)
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            dr = cmd.ExecuteReader
            cmbPart.Items.Clear()
            While dr.Read
                cmbPart.Items.Add(Trim(dr.GetString(0)))
            End While
        End If
        cn.Close()
    End Sub

    ''' <summary>
    ''' The report is chosen by tab name; the TabPage3 branch takes no action.
    ''' </summary>
    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click

        If Trim(TabControl1.SelectedTab.Name) = "TabPage1" Then
            ShowWaitWindow()
            StudentsSubjectList()
            HideWaitWindow()
        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage2" Then
            ShowWaitWindow()
            StudentsListOfSubject()
            HideWaitWindow()
        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage3" Then
        End If

    End Sub

    ''' <summary>
    ''' Checks that a course and part are chosen, writes a five-row header, then queries the
    ''' students of that course part in the session and writes one bold row per student followed by
    ''' that student's subject rows.
    ''' </summary>
    Private Sub StudentsSubjectList()
        Dim cn As Object
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim ExcelApp As New Excel.Application
        Dim PartSeqNo As Integer
        Dim n As Long
        Dim SNo As Integer
        ' This local strCond hides the class field of the same name.
        Dim strCond As String, strEnrollement As String, strSessionCodeCondition As String
        Dim SubjectListInOneString As String
        Dim SubjectName As String

        cn = New OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()

        strCond = ""

        If Trim(cmbCourseCode.Text) = "" Then
            MsgBox("Course Code Should Not be Blank", MsgBoxStyle.Critical)
            cmbCourseCode.Focus()
            cn.Close()
            Exit Sub
        End If
        If Trim(cmbPart.Text) = "" Then
            MsgBox("Part Of The Course Should Not be Blank", MsgBoxStyle.Critical)
            cmbPart.Focus()
            cn.Close()
            Exit Sub
        End If

        ' Both "?" placeholders are filled by position, so this course condition must stay ahead
        ' of the enrollment-type one to match the parameter order used below.
        strCond += " And P_Student.CourseCode=? "
        strCond += " And Part_Seq_No=" & Trim(GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text)) & ""
        ' The part sequence number p also gives the two semester numbers, 2p-1 and 2p, used for
        ' the subject rows.
        PartSeqNo = GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text)
        With ExcelApp
            .Caption = "Student List With Subjects"
            .Workbooks.Add()
            .Cells.Range("A1:E1").Merge()
            .Cells.Range("A1").Value = G__COMPANYNAME
            .Cells.Range("A1:E1").Font.Size = 18
            .Cells.Range("A1:E1").Font.Bold = True
            .Cells.Range("A1:E1").HorizontalAlignment = 3

            .Cells.Range("A2:E2").Merge()
            .Cells.Range("A2").Value = "Student List With Subjects"
            .Cells.Range("A2:E2").Font.Size = 16
            .Cells.Range("A2:E2").Font.Bold = True
            .Cells.Range("A2:E2").HorizontalAlignment = 3

            .Cells.Range("A3:E3").Merge()
            .Cells.Range("A3").Value = "In Session: " & Trim(lblSessionDesc.Text)
            .Cells.Range("A3:E3").Font.Size = 16
            .Cells.Range("A3:E3").Font.Bold = True
            .Cells.Range("A3:E3").HorizontalAlignment = 3

            .Cells.Range("A4:E4").Merge()
            .Cells.Range("A4").Value = "Course: " & Trim(txtCourseDescription.Text) & " " & Trim(cmbPart.Text)
            .Cells.Range("A4:E4").Font.Size = 16
            .Cells.Range("A4:E4").Font.Bold = True
            .Cells.Range("A4:E4").HorizontalAlignment = 3

            .Cells.Range("A5").Value = "Sr."
            .Cells.Range("A5").ColumnWidth = 4
            .Cells.Range("B5").Value = "Reg. No"
            .Cells.Range("B5").ColumnWidth = 12
            .Cells.Range("C5").Value = "Student's Name"
            .Cells.Range("C5").ColumnWidth = 25
            .Cells.Range("D5").Value = "Father's Name"
            .Cells.Range("D5").ColumnWidth = 25
            .Cells.Range("E5").Value = "D.O.B."
            .Cells.Range("E5").ColumnWidth = 11

            .Cells.Range("A5:E5").Font.Size = 12
            .Cells.Range("A5:E5").Font.Bold = True
        End With

        ' Data starts at row 6, below the column headings in row 5.
        n = 6

        strEnrollement = ""
        If Trim(cmbEnrollmentType.Text) <> "All" Then
            strEnrollement = " And EnrollmentType=? "
        End If
        ' Starting the group with Status='a' lets each ticked option be added as an "Or" clause,
        ' and the group is closed after the last one. Continue also takes students of any other
        ' status who are enrolled in a later session; Left, Fail and Complete take only students
        ' with no later enrollment. Example: for session 5, a student marked Left who has a
        ' session 6 row passes the Continue option but not the Left option.
        If chkContinue.Checked Or chkLeft.Checked Or chkFail.Checked Or chkComplete.Checked Then
            strEnrollement &= " And (Status='a'"
            If chkContinue.Checked Then strEnrollement &= " Or Status='Continue' Or (Status<>'Continue' And P_Student.Registration_No In (Select Registration_No From P_StudentInPart Where Registration_No=P_Student.Registration_No And SessionCode>" & CByte(cmbSessionCode.Text) & "))"
            If chkLeft.Checked Then strEnrollement &= " Or (Status='Left' And P_Student.Registration_No Not In (Select Registration_No From P_StudentInPart Where Registration_No=P_Student.Registration_No And SessionCode>" & CByte(cmbSessionCode.Text) & "))"
            If chkFail.Checked Then strEnrollement &= " Or (Status='Fail' And P_Student.Registration_No Not In (Select Registration_No From P_StudentInPart Where Registration_No=P_Student.Registration_No And SessionCode>" & CByte(cmbSessionCode.Text) & "))"
            If chkComplete.Checked Then strEnrollement &= " Or (Status='Complete' And P_Student.Registration_No Not In (Select Registration_No From P_StudentInPart Where Registration_No=P_Student.Registration_No And SessionCode>" & CByte(cmbSessionCode.Text) & "))"
            strEnrollement &= ") "
        End If

        strSessionCodeCondition = ""
        If isFeeSubmitted.Checked Then
            ' Keeps only students who have a fee voucher for the session held in the SessionCode
            ' field.
            strSessionCodeCondition = " And P_Student.Registration_No In (Select Registration_No From P_FeeVoucher Where SessionCode=" & SessionCode & ") "
        End If

        ' The session code is placed directly in the SQL, and the conditions built above are
        ' appended after the join.
        cmd = New OleDbCommand("Select P_Student.Registration_No,StudentName,FatherName,DOB From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=" & CByte(cmbSessionCode.Text) & strCond & strEnrollement & strSessionCodeCondition, cn)
        ' The course parameter is always added first and the enrollment parameter only when that
        ' condition was added, which keeps the order of the "?" placeholders.
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        If Trim(cmbEnrollmentType.Text) <> "All" Then
            cmd.Parameters.Add(New OleDbParameter("@EnrollmentType", Trim(cmbEnrollmentType.Text)))
        End If
        dr = cmd.ExecuteReader
        SNo = 1
        While dr.Read
            With ExcelApp
                .Cells.Range("A" & Trim(n)).Value = SNo
                .Cells.Range("B" & Trim(n)).Value = dr.GetInt64(0)
                .Cells.Range("C" & Trim(n)).Value = Trim(dr.GetString(1))
                .Cells.Range("D" & Trim(n)).Value = Trim(dr.GetString(2))
                .Cells.Range("E" & Trim(n)).Value = Format(dr.GetDateTime(3), "dd-MMM yy")
                .Cells.Range("A" & Trim(n) & ":E" & Trim(n)).Font.Bold = True


                ' Asks for the subjects of semesters 2p-1 and 2p; if both are empty it falls back
                ' to a call with semester 0, and the row is labelled with the part name instead.
                SubjectListInOneString = getSubjectListChoosen(dr.GetInt64(0), PartSeqNo, (PartSeqNo * 2) - 1)
                SubjectName = getSubjectListChoosen(dr.GetInt64(0), PartSeqNo, (PartSeqNo * 2))
                If Trim(SubjectListInOneString) = "" And Trim(SubjectName) = "" Then
                    n = n + 1
                    .Cells.Range("B" & Trim(n)).Value = Trim(cmbPart.Text) & "->"
                    .Cells.Range("C" & Trim(n)).Value = getSubjectListChoosen(dr.GetInt64(0), PartSeqNo, 0)
                Else
                    n = n + 1
                    ' Subtraction binds tighter than "&", so for part 2 the label is
                    ' "Semester-3->", and the next label is "Semester-4->".
                    .Cells.Range("B" & Trim(n)).Value = "Semester-" & (PartSeqNo * 2) - 1 & "->"
                    .Cells.Range("C" & Trim(n)).Value = SubjectListInOneString
                    n = n + 1
                    .Cells.Range("B" & Trim(n)).Value = "Semester-" & (PartSeqNo * 2) & "->"
                    .Cells.Range("C" & Trim(n)).Value = SubjectName

                End If

            End With
            ' Each student takes two rows (fallback case) or three rows (semester case); this
            ' moves past the last one.
            n = n + 1
            SNo = SNo + 1
        End While

        With ExcelApp
            ' Borders run from the title to the last row written; with no students n is still 6,
            ' so only rows 1 to 5 get borders.
            .Cells.Range("A1:E" & Trim(n - 1)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
        End With

        cmd = Nothing
        dr = Nothing

        ' The workbook is left open for the user, and Excel is not closed by this method.
        ExcelApp.Visible = True
        cn.Close()

    End Sub

    ''' <summary>
    ''' Lists the students in the session who chose any ticked subject, with roll number and
    ''' course-part. The Finally block closes the connection and quits Excel when the workbook was
    ''' never shown, which includes the early exit when no subject is ticked.
    ''' </summary>
    Private Sub StudentsListOfSubject()
        Dim cn As Object
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim ExcelApp As New Excel.Application
        Dim PartSeqNo As Integer
        Dim n As Long
        Dim SNo As Integer
        Dim strCond As String, strEnrollement As String, strSessionCodeCondition As String
        Dim SubjectCode As String

        Try
        cn = New OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()

        ' Must come before the query is built, because this call also rebuilds PartNumList.
        SubjectCode = MakeSubjectList()
        If Trim(SubjectCode) = "" Then
            MsgBox("Select At Least One Subject", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The subject codes are already quoted, with quotes doubled, by MakeSubjectList and end in
        ' the 'end' item.
        strCond = " And P_StudentInPart.Registration_No In (Select Registration_No from P_SubjectsChoosen Where SubjectCode In (" & SubjectCode & ")) "

        PartSeqNo = GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text)

        With ExcelApp
            .Caption = "Subjecta Opted"
            .Workbooks.Add()
            .Cells.Range("A1:F1").Merge()
            .Cells.Range("A1").Value = G__COMPANYNAME
            .Cells.Range("A1:F1").Font.Size = 18
            .Cells.Range("A1:F1").Font.Bold = True
            .Cells.Range("A1:F1").HorizontalAlignment = 3

            .Cells.Range("A2:F2").Merge()
            .Cells.Range("A2").Value = "Students List"
            .Cells.Range("A2:F2").Font.Size = 16
            .Cells.Range("A2:F2").Font.Bold = True
            .Cells.Range("A2:F2").HorizontalAlignment = 3

            .Cells.Range("A3:F3").Merge()
            .Cells.Range("A3").Value = "In Session: " & Trim(lblSessionDesc.Text)
            .Cells.Range("A3:F3").Font.Size = 16
            .Cells.Range("A3:F3").Font.Bold = True
            .Cells.Range("A3:F3").HorizontalAlignment = 3

            .Cells.Range("A4:F4").Merge()
            ' The heading shows the ticked items as listed, in code~name form.
            .Cells.Range("A4").Value = "Subjects Opted: " & MakeSubjectNameList()
            .Cells.Range("A4:F4").Font.Size = 12
            .Cells.Range("A4:F4").Font.Bold = True
            .Cells.Range("A4:F4").HorizontalAlignment = 3

            .Cells.Range("A5").Value = "Sr."
            .Cells.Range("A5").ColumnWidth = 4
            .Cells.Range("B5").Value = "Reg. No"
            .Cells.Range("B5").ColumnWidth = 12

            .Cells.Range("C5").Value = "Roll Number"
            .Cells.Range("C5").ColumnWidth = 12
            .Cells.Range("D5").Value = "Student's Name"
            .Cells.Range("D5").ColumnWidth = 25
            .Cells.Range("E5").Value = "Father's Name"
            .Cells.Range("E5").ColumnWidth = 25
            .Cells.Range("F5").Value = "Course-Part"
            .Cells.Range("F5").ColumnWidth = 30
            .Cells.Range("A5:F5").Font.Size = 12
            .Cells.Range("A5:F5").Font.Bold = True
        End With

        n = 6

        strEnrollement = ""
        If Trim(cmbEnrollmentType.Text) <> "All" Then
            strEnrollement = " And EnrollmentType=? "
        End If
        If chkContinue.Checked Or chkLeft.Checked Or chkFail.Checked Or chkComplete.Checked Then
            strEnrollement &= " And (Status='a'"
            If chkContinue.Checked Then strEnrollement &= " Or Status='Continue' Or (Status<>'Continue' And P_Student.Registration_No In (Select Registration_No From P_StudentInPart Where Registration_No=P_Student.Registration_No And SessionCode>" & CByte(cmbSessionCode.Text) & "))"
            If chkLeft.Checked Then strEnrollement &= " Or (Status='Left' And P_Student.Registration_No Not In (Select Registration_No From P_StudentInPart Where Registration_No=P_Student.Registration_No And SessionCode>" & CByte(cmbSessionCode.Text) & "))"
            If chkFail.Checked Then strEnrollement &= " Or (Status='Fail' And P_Student.Registration_No Not In (Select Registration_No From P_StudentInPart Where Registration_No=P_Student.Registration_No And SessionCode>" & CByte(cmbSessionCode.Text) & "))"
            If chkComplete.Checked Then strEnrollement &= " Or (Status='Complete' And P_Student.Registration_No Not In (Select Registration_No From P_StudentInPart Where Registration_No=P_Student.Registration_No And SessionCode>" & CByte(cmbSessionCode.Text) & "))"
            strEnrollement &= ") "
        End If

        strSessionCodeCondition = ""
        If isFeeSubmitted.Checked Then
            strSessionCodeCondition = " And P_Student.Registration_No In (Select Registration_No From P_FeeVoucher Where SessionCode=" & SessionCode & ") "
        End If


        ' No course filter is applied: students of any course whose part sequence number is in
        ' PartNumList qualify. Only the enrollment-type "?" is left, so at most one parameter is
        ' added.
        cmd = New OleDbCommand("Select P_Student.Registration_No,StudentName,FatherName,P_Student.CourseCode,Part_Seq_No From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=" & CByte(cmbSessionCode.Text) & " And P_StudentInPart.Part_Seq_No IN (" & PartNumList & ") " & strCond & strEnrollement & strSessionCodeCondition, cn)
        If Trim(cmbEnrollmentType.Text) <> "All" Then
            cmd.Parameters.Add(New OleDbParameter("@EnrollmentType", Trim(cmbEnrollmentType.Text)))
        End If

        dr = cmd.ExecuteReader
        SNo = 1
        While dr.Read
            With ExcelApp
                .Cells.Range("A" & Trim(n)).Value = SNo
                .Cells.Range("B" & Trim(n)).Value = dr.GetInt64(0)
                ' The roll number comes from the registration number and the part sequence number
                ' in column 4, with 0 as the third argument.
                .Cells.Range("C" & Trim(n)).Value = Trim(getRollNoOfStudent(dr.GetInt64(0), dr.GetByte(4), 0))
                .Cells.Range("D" & Trim(n)).Value = Trim(dr.GetString(1))
                .Cells.Range("E" & Trim(n)).Value = Trim(dr.GetString(2))
                ' Column F combines the course description and the part name found from the course
                ' code and part sequence number.
                .Cells.Range("F" & Trim(n)).Value = Trim(GetCourseDescToCourseCode(dr.GetString(3))) & "-" & GetPart(dr.GetString(3), dr.GetByte(4))

            End With
            n = n + 1
            SNo = SNo + 1
        End While

        With ExcelApp
            .Cells.Range("A1:F" & Trim(n - 1)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
        End With

        cmd = Nothing
        dr = Nothing

        ExcelApp.Visible = True
        Finally
            cn.Close()
            ' Visible is still False when the method returned early or failed, so the hidden Excel
            ' instance is quit here.
            If Not ExcelApp.Visible Then ExcelApp.Quit()
        End Try
    End Sub

    ''' <summary>
    ''' Items take the form "SubjectCode~SubjectName" and are ordered by code. MakeSubjectList
    ''' depends on the "~" separator. Only active subjects of active courses are listed.
    ''' </summary>
    Private Sub FillSujectList()
        Dim cn As Object
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader

        cn = New OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()

        cmd = New OleDbCommand("Select SubjectName,SubjectCode From P_Course_Subject Where IsActive='Y' and CourseCode in (Select CourseCode From P_Course Where Active='Y' )" & " Order by SubjectCode", cn)
        dr = cmd.ExecuteReader
        lstSubjects.Items.Clear()
        While dr.Read
            lstSubjects.Items.Add(Trim(dr.GetString(1)) & "~" & Trim(dr.GetString(0)))
        End While
        cmd = Nothing
        dr = Nothing
        cn.Close()
    End Sub


    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub

    ''' <summary>
    ''' Returns the ticked subject codes as a quoted SQL list and fills PartNumList as a side
    ''' effect. The final items, 'end' and 0, mean neither list ends with a comma. Example: codes A1
    ''' and B2 in parts 1 and 2 give "'A1','B2','end'" and "1,2,0". A disabled list or no ticks
    ''' gives "" for both.
    ''' </summary>
    Private Function MakeSubjectList() As String
        Dim i As Integer
        Dim strSub, SubjectList As String
        Dim PartSeqNo As Byte
        SubjectList = ""
        ' PartNumList is cleared before the Enabled check, so a disabled list also empties it.
        PartNumList = ""
        With Me.lstSubjects
            If .Enabled = False Then Return SubjectList

            For i = 0 To .Items.Count - 1
                If .GetItemChecked(i) = True Then
                    ' The code is the text before the first "~" of the item.
                    strSub = Mid(.Items(i), 1, InStr(1, .Items(i), "~") - 1)
                    PartSeqNo = GetPartSeqNoToSubjectCode(strSub)
                    ' Single quotes inside a code are doubled so the quoted SQL literal stays
                    ' intact.
                    SubjectList = Trim(SubjectList) & "'" & Replace(strSub, "'", "''") & "'" & ","
                    ' A part number repeats when several ticked subjects share a part; this is
                    ' harmless inside IN.
                    PartNumList = Trim(PartNumList) & PartSeqNo & ","
                End If
            Next
        End With

        If Trim(SubjectList) <> "" Then
            SubjectList = Trim(SubjectList) & "'" & "end" & "'"
        End If
        If Trim(PartNumList) <> "" Then
            PartNumList = Trim(PartNumList) & "0"
        End If

        Return SubjectList

    End Function


    ''' <summary>
    ''' Joins the ticked items with commas and no leading comma, keeping the code~name form for the
    ''' report heading. The Enabled state of the list is not checked here.
    ''' </summary>
    Private Function MakeSubjectNameList() As String
        Dim i As Integer
        Dim SubjectNameList As String

        SubjectNameList = ""
        With Me.lstSubjects
            For i = 0 To .Items.Count - 1
                If .GetItemChecked(i) = True Then
                    SubjectNameList = SubjectNameList & If(SubjectNameList = "", "", ",") & Trim(.Items(i))
                End If
            Next
        End With

        Return SubjectNameList
    End Function
End Class
