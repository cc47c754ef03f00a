' Exports the students enrolled in the session chosen in cmbSessionCode to a new Excel workbook.
' The list is filtered by the general course and part boxes, the status and student-type boxes,
' and the criteria on whichever tab of TabControl1 is selected. The click handler first validates
' the tab's inputs and writes a fixed title and header row. It then builds the SQL WHERE clause
' from several string pieces, alongside GeneratedFrom, a readable sentence of the same criteria
' that goes into cell A2. Text criteria are sent as positional OleDb parameters, so the parameter
' block must add values in the same order as the "?" marks appear in strCond. Each result row
' fills columns A to AD, and with chkShowInDetail checked, four further queries per student fill
' AE to AS.
Imports System.Data.OleDb
Partial Public Class frmStudentList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one query from Partwise (course and part), Status (status, enrollment type and
    ''' student type), TermWiseFee and strCond (the tab's criteria), in that order, and writes the
    ''' reader straight into worksheet cells from row 4 down.
    ''' </summary>
    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        Dim GeneratedFrom As String
        Dim ExApp As New Excel.Application
        Dim cn As Object = New OleDbConnection
        Dim cmd, cmd1, cmd2 As OleDbCommand
        Dim rs, rs1, rs2 As OleDbDataReader
        Dim row As Long
        Dim Partwise, Status, TermWiseFee, SubjectList As String
        Dim StrDoc As String

        ' The connection opens before validation, but the Try/Finally that closes it starts only
        ' at the query, so every early Exit Sub below must call cn.Close itself.
        cn.ConnectionString = ConString
        cn.Open()

        GeneratedFrom = ""
        ' Only the registration-range tab and the marks tab are checked up front; the other tabs
        ' go straight to export with whatever their boxes hold.
        If Trim(TabControl1.SelectedTab.Name) = "TabPage1" Then
            ' With chkAll1 off, both bounds are required; a blank bound stops the export before
            ' any cell is filled or the wait window is shown.
            If chkAll1.CheckState = CheckState.Unchecked And (Trim(txtRegNoFrom.Text) = "" Or Trim(txtRegNoTo.Text) = "") Then
                MsgBox("Must spesify the range of registration no or check all students.", MsgBoxStyle.Critical)
                cn.Close()
                Exit Sub
            End If
        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage11" Then
            If Trim(txtMarksFrom.Text) = "" Then
                MsgBox("Must spesify the range of marks.", MsgBoxStyle.Critical)
                txtMarksFrom.Focus()
                cn.Close()
                Exit Sub
            End If
            If Trim(txtMarksTo.Text) = "" Then
                MsgBox("Must spesify the range of marks.", MsgBoxStyle.Critical)
                txtMarksTo.Focus()
                cn.Close()
                Exit Sub
            End If
        End If

        ' Shown only after validation passes; HideWaitWindow in the Finally block is its
        ' counterpart, so a failure after this point still removes it.
        ShowWaitWindow()

        ' ExApp was started at its declaration but stays hidden until Visible is set at the end,
        ' so the user does not watch the cells fill in.
        With ExApp
            .Caption = "List of Students"
            .Workbooks.Add()
            ' Row 1 holds the title and row 2 the criteria sentence, both merged across A to Q;
            ' row 3 is the header row that data rows line up under from row 4.
            .Cells.Range("A1:Q1").Merge()
            .Cells.Range("A1").Value = "List of Students (In Session: " & Trim(lblSessionDesc.Text) & ")"
            .Cells.Range("A1:Q1").Font.Size = 16
            .Cells.Range("A1:Q1").Font.Bold = True
            .Cells.Range("A1:Q1").HorizontalAlignment = 3

            .Cells.Range("A2:Q2").Merge()
            .Cells.Range("A2").Value = "Criteria :"
            .Cells.Range("A2:Q2").Font.Size = 12
            .Cells.Range("A2:Q2").Font.Bold = False
            .Cells.Range("A2:Q2").HorizontalAlignment = 3

            ' These header letters must match the cell letters used for each data row in the read
            ' loop; moving a column means changing both places.
            .Cells.Range("A3").Value = "Course"
            .Cells.Range("A3").ColumnWidth = 8
            .Cells.Range("B3").Value = "Part"
            .Cells.Range("B3").ColumnWidth = 8
            .Cells.Range("C3").Value = "Section"
            .Cells.Range("C3").ColumnWidth = 7
            .Cells.Range("D3").Value = "Registration No"
            .Cells.Range("D3").ColumnWidth = 14
            .Cells.Range("E3").Value = "Ledger No"
            .Cells.Range("E3").ColumnWidth = 13
            .Cells.Range("F3").Value = "Student's Name"
            .Cells.Range("F3").ColumnWidth = 25
            .Cells.Range("G3").Value = "Father's Name"
            .Cells.Range("G3").ColumnWidth = 25
            .Cells.Range("H3").Value = "Mother's Name"
            .Cells.Range("H3").ColumnWidth = 25
            .Cells.Range("I3").Value = "D.O.B."
            .Cells.Range("I3").ColumnWidth = 11
            .Cells.Range("J3").Value = "Address"
            .Cells.Range("J3").ColumnWidth = 20
            .Cells.Range("K3").Value = "Location"
            .Cells.Range("K3").ColumnWidth = 15
            .Cells.Range("L3").Value = "City (PIN)"
            .Cells.Range("L3").ColumnWidth = 20
            .Cells.Range("M3").Value = "State"
            .Cells.Range("M3").ColumnWidth = 15
            .Cells.Range("N3").Value = "Enrollment Type"
            .Cells.Range("N3").ColumnWidth = 16
            .Cells.Range("O3").Value = "Contact No1"
            .Cells.Range("O3").ColumnWidth = 12
            .Cells.Range("P3").Value = "Contact No2"
            .Cells.Range("P3").ColumnWidth = 12
            .Cells.Range("Q3").Value = "E_Mail"
            .Cells.Range("Q3").ColumnWidth = 15
            .Cells.Range("R3").Value = "Hostel"
            .Cells.Range("R3").ColumnWidth = 6
            .Cells.Range("S3").Value = "Admission Form No."
            .Cells.Range("S3").ColumnWidth = 20
            .Cells.Range("T3").Value = "Adm. Dt."
            .Cells.Range("T3").ColumnWidth = 11
            .Cells.Range("U3").Value = "Upgr. Dt."
            .Cells.Range("U3").ColumnWidth = 11
            .Cells.Range("V3").Value = "Status"
            .Cells.Range("V3").ColumnWidth = 11
            .Cells.Range("W3").Value = "Remark"
            .Cells.Range("W3").ColumnWidth = 11
            .Cells.Range("X3").Value = "Citizenship"
            .Cells.Range("X3").ColumnWidth = 11
            .Cells.Range("Y3").Value = "Religion"
            .Cells.Range("Y3").ColumnWidth = 11
            .Cells.Range("Z3").Value = "Gender"
            .Cells.Range("Z3").ColumnWidth = 11
            .Cells.Range("AA3").Value = "Category"
            .Cells.Range("AA3").ColumnWidth = 11
            .Cells.Range("AB3").Value = "Cast"
            .Cells.Range("AB3").ColumnWidth = 11
            .Cells.Range("AC3").Value = "AadharNo"
            .Cells.Range("AC3").ColumnWidth = 11
            .Cells.Range("AD3").Value = "NAD_ID"
            .Cells.Range("AD3").ColumnWidth = 11
            ' Detail columns AE to AS are added only in detail mode; AS gets a width but no
            ' heading, and the loop fills it with the names of the chosen subjects.
            .Cells.Range("A3:AD3").Font.Bold = True

            If chkShowInDetail.CheckState = CheckState.Checked Then
                .Cells.Range("AE3").Value = "Parent Occupation"
                .Cells.Range("AE3").ColumnWidth = 11
                .Cells.Range("AF3").Value = "Designation"
                .Cells.Range("AF3").ColumnWidth = 11
                .Cells.Range("AG3").Value = "Parent Address"
                .Cells.Range("AG3").ColumnWidth = 11
                .Cells.Range("AH3").Value = "Location"
                .Cells.Range("AH3").ColumnWidth = 11
                .Cells.Range("AI3").Value = "City"
                .Cells.Range("AI3").ColumnWidth = 11
                .Cells.Range("AJ3").Value = "State"
                .Cells.Range("AJ3").ColumnWidth = 11
                .Cells.Range("AK3").Value = "PIN"
                .Cells.Range("AK3").ColumnWidth = 11
                .Cells.Range("AL3").Value = "Contact No1"
                .Cells.Range("AL3").ColumnWidth = 11
                .Cells.Range("AM3").Value = "Contact No2"
                .Cells.Range("AM3").ColumnWidth = 11
                .Cells.Range("AN3").Value = "Annual Income"
                .Cells.Range("AN3").ColumnWidth = 11
                .Cells.Range("AO3").Value = "Learn This Institute By"
                .Cells.Range("AO3").ColumnWidth = 11
                .Cells.Range("AP3").Value = "Previous School"
                .Cells.Range("AP3").ColumnWidth = 11
                .Cells.Range("AQ3").Value = "Submited Document"
                .Cells.Range("AQ3").ColumnWidth = 11
                .Cells.Range("AR3").Value = "Academic Background"
                .Cells.Range("AR3").ColumnWidth = 31
                .Cells.Range("AS3").ColumnWidth = 31
                .Cells.Range("A3:AS3").Font.Bold = True
            End If
        End With

        'Preparing the String for General Condition
        Partwise = ""
        ' GeneratedFrom starts with a fixed prefix so the check after this block can clear it when
        ' nothing narrows the list. For example, course "All" and part "All" leave only "Who are
        ' in", which is then reset to empty.
        GeneratedFrom = "Who are in"
        If Trim(cmbCourseCodeG.Text) <> "All" Then
            ' Partwise is spliced in as text with its quotes doubled, so it adds no "?"
            ' placeholder and does not disturb the parameter order set by strCond.
            Partwise = Partwise & " And CourseCode='" & Replace(Trim(cmbCourseCodeG.Text), "'", "''") & "' "
            GeneratedFrom = GeneratedFrom & " Course " & Trim(cmbCourseCodeG.Text)
        End If
        If Trim(cmbPartG.Text) <> "All" Then
            ' GetPartSeqNo turns the course and part shown in the combos into the numeric
            ' Part_Seq_No stored in the table.
            Partwise = Partwise & " And Part_Seq_No=" & GetPartSeqNo(cmbCourseCodeG.Text, cmbPartG.Text) & ""
            GeneratedFrom = GeneratedFrom & " part " & Trim(cmbPartG.Text)
        End If
        If Trim(GeneratedFrom) = "Who are in" Then GeneratedFrom = ""

        'Preparing the String for Specific Condition
        strCond = ""
        ' Each tab appends its own clauses to strCond and replaces GeneratedFrom with its own
        ' sentence; the "?" marks written here are the ones bound later in the parameter block, in
        ' the same order.
        If Trim(TabControl1.SelectedTab.Name) = "TabPage1" Then

            GeneratedFrom = "Who have"
            If chkHostel.CheckState = CheckState.Checked Then
                strCond = strCond & " And HostelAlloted='1'"
                GeneratedFrom = GeneratedFrom & " alloted hostel"
            End If
            ' Order By is appended here, so strCond must stay the last piece of the final SQL;
            ' tabs 1 to 3 all end strCond with an Order By.
            If chkAll1.CheckState = CheckState.Checked Then
                strCond = strCond & " Order By P_Student.Registration_No"
            Else
                ' Val reads the leading number of the text (blank gives 0), and Str turns it back
                ' into text with a leading space for positive values. So "105" becomes " 105" and
                ' the clause reads Registration_No >= 105.
                strCond = strCond & " And P_Student.Registration_No >=" & Str(Val(txtRegNoFrom.Text)) & " And P_Student.Registration_No<=" & Str(Val(txtRegNoTo.Text)) & " Order By P_Student.Registration_No"

                ' Adds "and" only when the hostel phrase was already added, giving for example
                ' "Who have alloted hostel and registration number between 100 to 200".
                If Trim(GeneratedFrom) <> "Who have" Then GeneratedFrom = GeneratedFrom & " and"
                GeneratedFrom = GeneratedFrom & " registration number between " & Trim(txtRegNoFrom.Text) & " to " & Trim(txtRegNoTo.Text)
            End If
            ' With no hostel filter and all students chosen, only the prefix is left, and it is
            ' cleared so A2 shows no criteria text.
            If Trim(GeneratedFrom) = "Who have" Then GeneratedFrom = ""

        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage2" Then

            GeneratedFrom = "Who are in"
            If Trim(txtSection.Text) <> "" Then
                ' Both sides are upper-cased (the parameter value at the binding step), so the
                ' section match ignores case.
                strCond = strCond & " And Upper(PartSection)=?"
                GeneratedFrom = GeneratedFrom & " section " & Trim(UCase(txtSection.Text))
            End If

            ' The text from MakeSubjectList is placed directly inside the In (...) list, and an
            ' empty result skips the subject filter. The subquery uses this tab's own course and
            ' part combos, not the general ones.
            SubjectList = MakeSubjectList()
            If Trim(SubjectList) <> "" Then
                strCond = strCond & " And P_Student.Registration_No In (Select Registration_No from P_SubjectsChoosen Where Part_Seq_No=" & GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text) & " And SubjectCode In (" & SubjectList & ")) "
            End If
            strCond = strCond & " Order By CourseCode,Part_Seq_No,P_Student.Registration_No "

        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage3" Then

            GeneratedFrom = "Who have the present address "
            If Trim(cmbCity.Text) <> "All" Then
                GeneratedFrom = GeneratedFrom & " city " & Trim(cmbCity.Text)
                ' City is added before Location here, and the parameter block adds them in the
                ' same order, as positional "?" binding requires. Both sides are upper-cased.
                strCond = strCond & " And Upper(City)=?"
            End If
            If Trim(cmbLocation.Text) <> "All" Then
                strCond = strCond & " And Upper(Location)=?"
                GeneratedFrom = GeneratedFrom & " location  " & Trim(cmbLocation.Text)
            End If
            strCond = strCond & " Order By City,Location "

        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage4" Then

            ' The fee head named in A2 comes from the description box, while the value bound to
            ' the "?" comes from cmbFHCode.
            GeneratedFrom = "Who have submitted the fee, against fee head '" & Trim(txtHeadDescription.Text) & "'"
            ' When checked, deposits are limited to the chosen session code; when unchecked, the
            ' dtFrom to dtTo voucher-date range is used, formatted for the database by
            ' MakeDateConstForDisp. In either case only voucher lines with Amt_Deposited above
            ' zero count.
            If chkWithinSession.CheckState = CheckState.Checked Then
                strCond = strCond & " And P_Student.Registration_No In (Select Registration_No From P_FeeVoucher,P_FeeVoucherDetails Where FH_Code=? And SessionCode = " & Str(Val(cmbSessionCode.Text)) & " And Amt_Deposited > 0 And P_FeeVoucher.V_No=P_FeeVoucherDetails.V_No And P_FeeVoucher.V_Type=P_FeeVoucherDetails.V_Type) "
            Else
                strCond = strCond & " And P_Student.Registration_No In (Select Registration_No From P_FeeVoucher,P_FeeVoucherDetails Where FH_Code=? And V_Date >=" & MakeDateConstForDisp(dtFrom.Value, G__DATABASE_ENV) & " And V_Date <=" & MakeDateConstForDisp(dtTo.Value, G__DATABASE_ENV) & " And Amt_Deposited > 0 And P_FeeVoucher.V_No=P_FeeVoucherDetails.V_No And P_FeeVoucher.V_Type=P_FeeVoucherDetails.V_Type) "
                GeneratedFrom = GeneratedFrom & " between date " & Format(dtFrom.Value, "dd-MMM-yyyy") & " to " & Format(dtTo.Value, "dd-MMM-yyyy")
            End If

        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage5" Then

            ' This tab does not reset GeneratedFrom, so with citizenship "All" the later phrases
            ' are appended to whatever the general course and part step left, which may be empty.
            If Trim(cmbCitizenship.Text) <> "All" Then
                strCond = strCond & " And Citizenship=?"
                GeneratedFrom = "Having the citizenship '" & Trim(cmbCitizenship.Text) & "'"
            End If
            If Trim(cmbReligion.Text) <> "All" Then
                strCond = strCond & " And Religion=?"
                ' Religion starts the sentence only when no citizenship text exists; otherwise it
                ' is appended after it.
                If Trim(GeneratedFrom) = "" Then
                    GeneratedFrom = "Having the religion '" & Trim(cmbReligion.Text) & "'"
                Else
                    GeneratedFrom = GeneratedFrom & " religion '" & Trim(cmbReligion.Text) & "'"
                End If
            End If
            If Trim(cmbCategory.Text) <> "All" Then
                strCond = strCond & " And Category=?"
                GeneratedFrom = GeneratedFrom & " of category '" & Trim(cmbCategory.Text) & "'"
            End If
            If Trim(cmbGender.Text) <> "All" Then
                strCond = strCond & " And Gender=?"
                GeneratedFrom = GeneratedFrom & " Gender '" & Trim(cmbGender.Text) & "'"
            End If

        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage6" Then

            ' Each chosen parent attribute adds its own In subquery on P_DSSInfoOfStudent, so all
            ' of them must hold for a student. Each adds one "?" in this order: occupation,
            ' designation, location, city, state.
            GeneratedFrom = "Whose parent's"
            If Trim(cmbP_Occupation.Text) <> "All" Then
                strCond = strCond & " And P_Student.Registration_No In (Select Registration_No From P_DSSInfoOfStudent Where P_Occupation=?) "
                GeneratedFrom = GeneratedFrom & " Occupation is '" & Trim(cmbP_Occupation.Text) & "'"
            End If
            If Trim(cmbP_Designation.Text) <> "All" Then
                strCond = strCond & " And P_Student.Registration_No In (Select Registration_No From P_DSSInfoOfStudent Where P_Designation=?) "
                GeneratedFrom = GeneratedFrom & " designation is '" & Trim(cmbP_Designation.Text) & "'"
            End If

            ' Picks the joining words: with no occupation or designation chosen the text becomes
            ' "Whose parent's belongs to"; otherwise " and they belongs to" follows the earlier
            ' phrase.
            If Trim(GeneratedFrom) = "Whose parent's" Then
                GeneratedFrom = GeneratedFrom & " belongs to"
            Else
                GeneratedFrom = GeneratedFrom & " and they belongs to"
            End If
            If Trim(cmbP_Location.Text) <> "All" Then
                strCond = strCond & " And P_Student.Registration_No In (Select Registration_No From P_DSSInfoOfStudent Where P_Location=?) "
                GeneratedFrom = GeneratedFrom & " " & Trim(cmbP_Location.Text)
            End If
            If Trim(cmbP_City.Text) <> "All" Then
                strCond = strCond & " And P_Student.Registration_No In (Select Registration_No From P_DSSInfoOfStudent Where P_City=?) "
                GeneratedFrom = GeneratedFrom & " " & Trim(cmbP_City.Text)
            End If
            If Trim(cmbP_State.Text) <> "All" Then
                strCond = strCond & " And P_Student.Registration_No In (Select Registration_No From P_DSSInfoOfStudent Where P_State=?) "
                GeneratedFrom = GeneratedFrom & " " & Trim(cmbP_State.Text)
            End If

            ' The income range applies only when both bounds are filled; its values are written in
            ' with Str(Val()) and add no placeholder.
            If Trim(txtIncomeFrom.Text) <> "" And Trim(txtIncomeTo.Text) <> "" Then
                strCond = strCond & " And P_Student.Registration_No In (Select Registration_No From P_DSSInfoOfStudent Where AnnualIncome>=" & Str(Val(txtIncomeFrom.Text)) & " And AnnualIncome<=" & Str(Val(txtIncomeTo.Text)) & " ) "
                GeneratedFrom = GeneratedFrom & " Parent Income Between Rs. " & Trim(txtIncomeFrom.Text) & " To " & Trim(txtIncomeTo.Text)
            End If

        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage7" Then

            ' This tab always filters by the selected medium; there is no "All" case here.
            strCond = strCond & " And P_Student.Registration_No In (Select Registration_No From P_DSSInfoOfStudent Where MediaToLearn=?) "
            GeneratedFrom = "Who have learned about this institute by '" & Trim(cmbMedia.Text) & "'"

        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage8" Then

            GeneratedFrom = "Who are the students of course " & Trim(cmbOfCourse.Text)
            If rdbSubmitted.Checked Then
                ' This clause has two "?" marks, both for the course code: one for
                ' P_Student.CourseCode and one in the P_RequiredDocument subquery. That is why the
                ' parameter block adds the course twice. GetDocCodeSeqToDesc supplies the
                ' document's sequence number for the chosen course.
                strCond = strCond & " And P_Student.CourseCode=? And P_Student.Registration_No In (Select Registration_No From P_DocumentsSubmitted Where DocCodeSeq=" & GetDocCodeSeqToDesc(cmbOfCourse.Text, cmbDocument.Text) & " And DocCodeSeq in ( Select DocCodeSeq From P_RequiredDocument Where CourseCode=?) ) "
                GeneratedFrom = GeneratedFrom & " and submitted the document '" & cmbDocument.Text & "'"
            Else
                ' Same shape as the submitted case, but Not In selects students of the course who
                ' have no P_DocumentsSubmitted row for that document.
                strCond = strCond & " And P_Student.CourseCode=? And P_Student.Registration_No Not In (Select Registration_No From P_DocumentsSubmitted Where DocCodeSeq=" & GetDocCodeSeqToDesc(cmbOfCourse.Text, cmbDocument.Text) & " And DocCodeSeq in ( Select DocCodeSeq From P_RequiredDocument Where CourseCode=?) ) "
                GeneratedFrom = GeneratedFrom & " and not submitted the document '" & cmbDocument.Text & "'"
            End If

        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage9" Then

            ' The examination and the board must match within the same P_AcademicBackground row.
            strCond = strCond & " And P_Student.Registration_No In (Select Registration_No From P_AcademicBackground Where Examination=? And Board=?) "
            GeneratedFrom = "Who have passed the examination of '" & Trim(cmbExamination.Text) & "' from Board/University '" & Trim(cmbBoard.Text) & "'"

        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage10" Then

            strCond = strCond & " And P_Student.Registration_No In (Select Registration_No From P_AcademicBackground Where Examination=? And Subject=?) "
            GeneratedFrom = " Who have taken the subject '" & Trim(cmbSubject.Text) & "' in the examination of '" & Trim(cmbInExam.Text) & "'"

        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage11" Then

            ' The marks bounds were checked non-blank at the start; only the examination is a "?",
            ' bound from cmbInTheExam.
            strCond = strCond & " And P_Student.Registration_No In (Select Registration_No From P_AcademicBackground Where Examination=? And ObtMarks>=" & Str(Val(txtMarksFrom.Text)) & " And ObtMarks <=" & Str(Val(txtMarksTo.Text)) & " ) "
            GeneratedFrom = " Who have got the marks(%) between " & Trim(txtMarksFrom.Text) & " to " & Trim(txtMarksTo.Text) & " in the examination of '" & Trim(cmbInTheExam.Text) & "'"

        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage12" Then
            strCond = strCond & " And P_Student.Registration_No In (Select Registration_No From P_DSSInfoOfStudent Where PreviousSchool=?) "
            GeneratedFrom = "Whose Previous School/College Is '" & Trim(cmbPreSchool.Text) & "'"
        End If

        With ExApp
            ' A2 was merged and labelled "Criteria :" earlier; this overwrites it with the
            ' sentence built above, which may be empty.
            .Cells.Range("A2").Value = GeneratedFrom
        End With

        Status = ""
        ' The status clause is built only when at least one status box is checked; with none
        ' checked, no status filter applies.
        If chkContinue.Checked = True Or chkLeft.Checked = True Or chkFail.Checked = True Or chkComplete.Checked Then
            ' The opening term lets each checked box append a uniform " Or ..." without tracking
            ' which one comes first; the group is closed with ")" after the last one.
            Status = " And (Status='a'"
            If chkContinue.Checked = True Then
                ' Continue also takes in students whose stored status differs but who have a
                ' P_StudentInPart row in a session later than the selected one. For example, with
                ' session 5 selected, a student with status 'Left' and a row in session 6 is
                ' listed under Continue.
                Status = Status & " Or Status='Continue' Or (Status<>'Continue' And P_Student.Registration_No In (Select Registration_No From P_StudentInPart Where Registration_No=P_Student.Registration_No And SessionCode>" & Str(Val(cmbSessionCode.Text)) & "))"
            End If
            If chkLeft.Checked = True Then
                ' Left, Fail and Complete count a student only when no later-session row exists,
                ' so the student in the example above is not listed as Left.
                Status = Status & " Or (Status='Left' And P_Student.Registration_No Not In (Select Registration_No From P_StudentInPart Where Registration_No=P_Student.Registration_No And SessionCode>" & Str(Val(cmbSessionCode.Text)) & "))"
            End If
            If chkFail.Checked = True Then
                Status = Status & " Or (Status='Fail' And P_Student.Registration_No Not In (Select Registration_No From P_StudentInPart Where Registration_No=P_Student.Registration_No And SessionCode>" & Str(Val(cmbSessionCode.Text)) & "))"
            End If
            If chkComplete.Checked = True Then
                Status = Status & " Or (Status='Complete' And P_Student.Registration_No Not In (Select Registration_No From P_StudentInPart Where Registration_No=P_Student.Registration_No And SessionCode>" & Str(Val(cmbSessionCode.Text)) & "))"
            End If
            Status = Status & ") "
        End If

        If Trim(cmbEnrollmentType.Text) <> "All" Then
            Status = Status & " And EnrollmentType='" & Replace(Trim(cmbEnrollmentType.Text), "'", "''") & "'"
        End If

        If Trim(cmbStudentType.Text) <> "All" Then
            ' "Ex-Students" matches IsExStudent 'Y'; any other choice besides "All" matches 'N' or
            ' 'L'.
            If Trim(cmbStudentType.Text) = "Ex-Students" Then
                Status = Status & " And IsExStudent='Y' "
            Else
                Status = Status & " And (IsExStudent='N' Or IsExStudent='L') "
            End If
        End If

        TermWiseFee = ""
        If isFeeSubmitted.Checked Then
            ' Uses the SessionCode value rather than cmbSessionCode and adds no placeholder; it
            ' keeps students who have any fee voucher in that session.
            TermWiseFee = " And P_Student.Registration_No In (Select Registration_No From P_FeeVoucher Where SessionCode=" & SessionCode & ") "
        End If

        ' Piece order matters: strCond must come last because some tabs end it with Order By. The
        ' reader's column indices below follow this select list (0 Registration_No, 12 CourseCode,
        ' 13 Part_Seq_No, 29 EnrollmentType, 30 IsExStudent, 32 AadhaarNo, 33 NadId).
        cmd = New OleDbCommand("Select P_Student.Registration_No,Enrollment_No,StudentName,FatherName,Address,Location,City,State,P_Student.PIN,Contact_No1,Contact_No2,Email,CourseCode,Part_Seq_No,P_StudentInPart.SessionCode,PartSection,HostelAlloted,MotherName,DOB,DOA,DOU,FormNoPrefix,FormNo,Status,Remark,Citizenship,Religion,Category,Gender,EnrollmentType,IsExStudent,StudCast,AadhaarNo,NadId " _
            & "From P_Student,P_StudentInPart " _
            & "Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=" & Str(Val(cmbSessionCode.Text)) & Partwise & Status & TermWiseFee & strCond, cn)

        ' OleDb binds parameters by position, not by name, so each branch must add values in
        ' exactly the order the "?" marks were written into strCond for the same tab; the names
        ' given here are only labels.
        If Trim(TabControl1.SelectedTab.Name) = "TabPage2" Then
            If Trim(txtSection.Text) <> "" Then
                cmd.Parameters.Add(New OleDbParameter("@PartSection", Trim(UCase(txtSection.Text))))
            End If
        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage3" Then
            If Trim(cmbCity.Text) <> "All" Then
                cmd.Parameters.Add(New OleDbParameter("@City", Trim(UCase(cmbCity.Text))))
            End If
            If Trim(cmbLocation.Text) <> "All" Then
                cmd.Parameters.Add(New OleDbParameter("@Location", Trim(UCase(cmbLocation.Text))))
            End If
        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage4" Then
            ' Both branches bind the same value because each fee subquery has a single FH_Code
            ' placeholder.
            If chkWithinSession.CheckState = CheckState.Checked Then
                cmd.Parameters.Add(New OleDbParameter("@FH_Code", Trim(cmbFHCode.Text)))
            Else
                cmd.Parameters.Add(New OleDbParameter("@FH_Code", Trim(cmbFHCode.Text)))
            End If
        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage5" Then
            If Trim(cmbCitizenship.Text) <> "All" Then
                cmd.Parameters.Add(New OleDbParameter("@Citizenship", Trim(cmbCitizenship.Text)))
            End If
            If Trim(cmbReligion.Text) <> "All" Then
                cmd.Parameters.Add(New OleDbParameter("@Religion", Trim(cmbReligion.Text)))
            End If
            If Trim(cmbCategory.Text) <> "All" Then
                cmd.Parameters.Add(New OleDbParameter("@Category", Trim(cmbCategory.Text)))
            End If
            If Trim(cmbGender.Text) <> "All" Then
                cmd.Parameters.Add(New OleDbParameter("@Gender", Trim(cmbGender.Text)))
            End If
        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage6" Then
            If Trim(cmbP_Occupation.Text) <> "All" Then
                cmd.Parameters.Add(New OleDbParameter("@P_Occupation", Trim(cmbP_Occupation.Text)))
            End If
            If Trim(cmbP_Designation.Text) <> "All" Then
                cmd.Parameters.Add(New OleDbParameter("@P_Designation", Trim(cmbP_Designation.Text)))
            End If
            If Trim(cmbP_Location.Text) <> "All" Then
                cmd.Parameters.Add(New OleDbParameter("@P_Location", Trim(cmbP_Location.Text)))
            End If
            If Trim(cmbP_City.Text) <> "All" Then
                cmd.Parameters.Add(New OleDbParameter("@P_City", Trim(cmbP_City.Text)))
            End If
            If Trim(cmbP_State.Text) <> "All" Then
                cmd.Parameters.Add(New OleDbParameter("@P_State", Trim(cmbP_State.Text)))
            End If

        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage7" Then
            cmd.Parameters.Add(New OleDbParameter("@MediaToLearn", Trim(cmbMedia.Text)))
        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage8" Then
            ' Either way the clause has two course-code placeholders, hence two identical
            ' parameters.
            If rdbSubmitted.Checked Then
                cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbOfCourse.Text)))
                cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbOfCourse.Text)))
            Else
                cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbOfCourse.Text)))
                cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbOfCourse.Text)))
            End If
        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage9" Then
            cmd.Parameters.Add(New OleDbParameter("@Examination", Trim(cmbExamination.Text)))
            cmd.Parameters.Add(New OleDbParameter("@Board", Trim(cmbBoard.Text)))
        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage10" Then
            cmd.Parameters.Add(New OleDbParameter("@Examination", Trim(cmbInExam.Text)))
            cmd.Parameters.Add(New OleDbParameter("@Subject", Trim(cmbSubject.Text)))
        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage11" Then
            cmd.Parameters.Add(New OleDbParameter("@Examination", Trim(cmbInTheExam.Text)))
        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage12" Then
            cmd.Parameters.Add(New OleDbParameter("@PreviousSchool", Trim(cmbPreSchool.Text)))
        End If

        ' From here on, any exception quits Excel and is re-thrown, and the Finally block closes
        ' the connection and hides the wait window in every case.
        Try
        rs = cmd.ExecuteReader

        ' Data starts under header row 3, and row points at the next empty row, so after the loop
        ' row - 4 is the number of students written.
        row = 4
        While rs.Read
            With ExApp
                ' The typed getters must match each column's stored type: Part_Seq_No is read as a
                ' byte, and Registration_No and FormNo as 64-bit integers.
                .Cells.Range("A" & Trim(row)).Value = Trim(rs.GetString(12))
                ' GetPart turns the course code and Part_Seq_No back into the part name shown in
                ' column B.
                .Cells.Range("B" & Trim(row)).Value = Trim(GetPart(rs.GetString(12), rs.GetByte(13)))
                .Cells.Range("C" & Trim(row)).Value = Trim(rs.GetString(15))
                .Cells.Range("D" & Trim(row)).Value = rs.GetInt64(0)
                ' The ledger number comes from a separate lookup by the selected session and the
                ' registration number.
                .Cells.Range("E" & Trim(row)).Value = Trim(getLegderNo(cmbSessionCode.Text, rs.GetInt64(0)))
                .Cells.Range("F" & Trim(row)).Value = Trim(rs.GetString(2))
                .Cells.Range("G" & Trim(row)).Value = Trim(rs.GetString(3))
                .Cells.Range("H" & Trim(row)).Value = Trim(rs.GetString(17))
                .Cells.Range("I" & Trim(row)).Value = Format(rs.GetDateTime(18), "dd-MMM yy")
                .Cells.Range("J" & Trim(row)).Value = Trim(rs.GetString(4))
                .Cells.Range("K" & Trim(row)).Value = Trim(rs.GetString(5))
                .Cells.Range("L" & Trim(row)).Value = Trim(rs.GetString(6)) & " " & Trim(rs.GetString(8))
                .Cells.Range("M" & Trim(row)).Value = Trim(rs.GetString(7))
                ' The enrollment type gets "-Ex" appended when IsExStudent is 'Y', so ex-students
                ' are marked in the same column.
                .Cells.Range("N" & Trim(row)).Value = Trim(rs.GetString(29)) & IIf(Trim(rs.GetString(30)) = "Y", "-Ex", "")
                .Cells.Range("O" & Trim(row)).Value = Trim(rs.GetString(9))
                .Cells.Range("P" & Trim(row)).Value = Trim(rs.GetString(10))
                .Cells.Range("Q" & Trim(row)).Value = Trim(rs.GetString(11))
                .Cells.Range("R" & Trim(row)).Value = IIf(Trim(rs.GetString(16)) = "1", "Yes", "")
                ' The form number is the prefix text followed directly by the numeric form number.
                .Cells.Range("S" & Trim(row)).Value = Trim(rs.GetString(21)) & rs.GetInt64(22)
                .Cells.Range("T" & Trim(row)).Value = Format(rs.GetDateTime(19), "dd-MMM yyy")
                .Cells.Range("U" & Trim(row)).Value = Format(rs.GetDateTime(20), "dd-MMM yyyy")
                .Cells.Range("V" & Trim(row)).Value = Trim(rs.GetString(23))
                .Cells.Range("W" & Trim(row)).Value = Trim(rs.GetString(24))
                .Cells.Range("X" & Trim(row)).Value = Trim(rs.GetString(25))
                .Cells.Range("Y" & Trim(row)).Value = Trim(rs.GetString(26))
                .Cells.Range("Z" & Trim(row)).Value = Trim(rs.GetString(28))
                .Cells.Range("AA" & Trim(row)).Value = Trim(rs.GetString(27))
                .Cells.Range("AB" & Trim(row)).Value = Trim(rs.GetString(31))
                ' The leading apostrophe makes Excel keep the value as text, so long digit strings
                ' are not turned into numbers or stripped of leading zeros.
                .Cells.Range("AC" & Trim(row)).Value = "'" & Trim(rs.GetString(32))
                .Cells.Range("AD" & Trim(row)).Value = "'" & Trim(rs.GetString(33))

                ' Detail mode runs four more queries for each student on the same connection while
                ' the outer reader rs is still open.
                If chkShowInDetail.CheckState = CheckState.Checked Then

                    ' Reads the parent and background record; if none exists, AE to AP stay empty
                    ' for this row.
                    cmd1 = New OleDbCommand("Select P_Occupation,P_Designation,P_Address,P_Location,P_City,P_State,PIN,P_ContactNo1,P_ContactNo2,AnnualIncome,MediaToLearn,PreviousSchool From P_DSSInfoOfStudent Where Registration_No=" & rs.GetInt64(0) & " ", cn)
                    rs1 = cmd1.ExecuteReader

                    If rs1.Read Then
                        .Cells.Range("AE" & Trim(row)).Value = Trim(rs1.GetString(0))
                        .Cells.Range("AF" & Trim(row)).Value = Trim(rs1.GetString(1))
                        .Cells.Range("AG" & Trim(row)).Value = Trim(rs1.GetString(2))
                        .Cells.Range("AH" & Trim(row)).Value = Trim(rs1.GetString(3))
                        .Cells.Range("AI" & Trim(row)).Value = Trim(rs1.GetString(4))
                        .Cells.Range("AJ" & Trim(row)).Value = Trim(rs1.GetString(5))
                        .Cells.Range("AK" & Trim(row)).Value = Trim(rs1.GetString(6))
                        .Cells.Range("AL" & Trim(row)).Value = Trim(rs1.GetString(7))
                        .Cells.Range("AM" & Trim(row)).Value = Trim(rs1.GetString(8))
                        .Cells.Range("AN" & Trim(row)).Value = Trim(rs1.GetInt64(9))
                        .Cells.Range("AO" & Trim(row)).Value = Trim(rs1.GetString(10))
                        .Cells.Range("AP" & Trim(row)).Value = Trim(rs1.GetString(11))
                    End If

                    cmd2 = New OleDbCommand("Select DocCodeSeq From P_DocumentsSubmitted Where Registration_No=" & rs.GetInt64(0) & " Order By DocCodeSeq", cn)
                    rs2 = cmd2.ExecuteReader

                    StrDoc = ""
                    While rs2.Read
                        ' Each submitted document code is turned into its description using this
                        ' student's course code from the outer reader; the joined list keeps a
                        ' trailing comma.
                        StrDoc = Trim(StrDoc) & Trim(GetDocDescToDocCodeSeq(rs.GetString(12), rs2.GetByte(0))) & ","
                    End While
                    .Cells.Range("AQ" & Trim(row)).Value = Trim(StrDoc)
                    ' Each inner reader is closed before cmd2 is reused for the next query.
                    rs2.Close()
                    cmd2 = Nothing
                    rs2 = Nothing

                    cmd2 = New OleDbCommand("Select SrNo,Examination,InYear,Board,Subject,RollNumber,TotMarks,ObtMarks From P_AcademicBackground Where Registration_No=" & rs.GetInt64(0) & " Order By SrNo", cn)
                    rs2 = cmd2.ExecuteReader

                    StrDoc = ""
                    While rs2.Read
                        ' Each academic entry becomes "Examination(Subject) Board:- ... In Year:-
                        ' ... RollNo:- ... Marks:- x/y, " in SrNo order, all in one cell.
                        ' Following the select order, x is TotMarks and y is ObtMarks.
                        StrDoc = Trim(StrDoc) & Trim(rs2.GetString(1)) & "(" & Trim(rs2.GetString(4)) & ") " & "Board:- " & Trim(rs2.GetString(3)) & " In Year:- " & rs2.GetInt16(2) & " RollNo:- " & rs2.GetString(5) & " Marks:- " & rs2.GetInt16(6) & "/" & rs2.GetInt16(7) & ", "
                    End While
                    .Cells.Range("AR" & Trim(row)).Value = Trim(StrDoc)
                    rs2.Close()
                    cmd2 = Nothing
                    rs2 = Nothing

                    ' Lists the names of the subjects the student chose in the part being
                    ' exported, ordered by SeqNo; the two "?" are bound by position, registration
                    ' number first, then part.
                    cmd2 = New OleDbCommand("Select SubjectName,SeqNo From P_Course_Subject Where SubjectCode In (Select SubjectCode From P_SubjectsChoosen Where Registration_No=? And Part_Seq_No=?) Order By SeqNo", cn)
                    cmd2.Parameters.Add(New OleDbParameter("@Registration_No", rs.GetInt64(0)))
                    cmd2.Parameters.Add(New OleDbParameter("@Part_Seq_No", rs.GetByte(13)))

                    rs2 = cmd2.ExecuteReader
                    StrDoc = ""
                    While rs2.Read
                        StrDoc = Trim(StrDoc) & Trim(rs2.GetString(0)) & ","
                    End While
                    .Cells.Range("AS" & Trim(row)).Value = Trim(StrDoc)
                    rs2.Close()
                    cmd2 = Nothing
                    rs2 = Nothing

                    ' rs1 is read only once above but stays open until here, after the three cmd2
                    ' readers are done.
                    rs1.Close()
                    cmd1 = Nothing
                    rs1 = Nothing
                End If
                row = row + 1
            End With
        End While

        With ExApp
            ' Borders and font size cover the header row down to the last data row; with no rows,
            ' row - 1 is 3 and only the header is formatted.
            .Cells.Range("A3:AD" & Trim(row - 1)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            .Cells.Range("A3:AD" & Trim(row - 1)).Font.Size = 10
            ' In detail mode the same formatting is repeated over the wider A to AS range.
            If chkShowInDetail.CheckState = CheckState.Checked Then
                .Cells.Range("A3:AS" & Trim(row - 1)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
                .Cells.Range("A3:AS" & Trim(row - 1)).Font.Size = 10
            End If
            ' Written in the first empty row. For example, three students fill rows 4 to 6, row
            ' ends at 7, and F7 reads "Total Students : 3".
            .Cells.Range("F" & Trim(row)).Value = "Total Students : " & Trim(row - 4)
            .Cells.Range("F" & Trim(row)).Font.Bold = True
            .Cells.Range("F" & Trim(row)).Font.Size = 10
        End With
        cmd = Nothing
        rs = Nothing
        ' Excel is shown only once every row is written; the workbook is left open and unsaved for
        ' the user.
        ExApp.Visible = True
        Catch
            ' On failure the hidden Excel instance is closed so it does not stay running, and the
            ' original exception propagates to the caller.
            ExApp.Quit()
            Throw
        Finally
            ' Runs on success and failure alike, after the Catch block has quit Excel.
            cn.Close()

            HideWaitWindow()
        End Try
    End Sub
End Class
