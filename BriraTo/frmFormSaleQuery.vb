' Lets the user pick a session and a set of filters, then exports the matching form-sale records
' to a new Excel workbook. The Load handler fills the session, course and form-type lists from
' lookup tables and defaults to the current session. Choosing a course refills the part list.
' Giving focus to a date or receipt-number field checks the radio button that decides which range
' filter the export uses. cmdSend_Click builds a SQL suffix in strCond and a readable criteria
' line together, runs one query and writes one sheet row per record. The SessionCode field is set
' on load and on session change, and the export query reads it.
Imports ADODB
Imports System.Data.OleDb
Public Class frmFormSaleQuery
    ''' <summary>
    ''' Current session as a byte, the same type P_Session.SessionCode is read with; it goes into
    ''' the export query as a number.
    ''' </summary>
    Dim SessionCode As Byte
    ''' <summary>
    ''' Filter suffix that cmdSend_Click rebuilds on each export; every fragment starts with " And
    ''' ", and on TabPage1 it ends with the Order By clause.
    ''' </summary>
    Dim strCond As String
    ''' <summary>
    ''' Opens one connection for all three lookups and closes it at the end, so every list is filled
    ''' before the user can interact.
    ''' </summary>
    Private Sub frmFormSaleQuery_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim MyConnection As Object = New OleDbConnection
        Dim cmdCommand As OleDbCommand
        Dim drReader As OleDbDataReader
        MyConnection.ConnectionString = ConString
        MyConnection.Open()

        MdiParent = MDIParent1
        dtFrom.Value = G__CUR_DATE
        dtTo.Value = G__CUR_DATE

        cmdCommand = New OleDbCommand("Select SessionCode From P_Session", MyConnection)
        drReader = cmdCommand.ExecuteReader
        Do While drReader.Read = True
            cmbSessionCode.Items.Add(Trim(CStr(drReader.GetByte(0))))
        Loop

        cmdCommand = Nothing
        drReader = Nothing

        ' "All" is added before the active course codes, so index 0 always means no course filter.
        cmdCommand = New OleDbCommand("Select CourseCode From P_Course Where Active='" + "Y" + "'", MyConnection)
        drReader = cmdCommand.ExecuteReader
        cmbCourseCode.Items.Clear()
        cmbCourseCode.Items.Add("All")
        Do While drReader.Read = True
            cmbCourseCode.Items.Add(Trim(drReader.GetString(0)))
        Loop
        ' Setting the text to "All" selects the first item, which lets cmbCourseCode's change
        ' handler fill the part list.
        cmbCourseCode.Text = "All"

        cmdCommand = Nothing
        drReader = Nothing

        cmbEnrollmentType.Text = "All"

        cmdCommand = New OleDbCommand("Select FormTypeDesc From P_FormType Where Active='" + "Y" + "'", MyConnection)
        drReader = cmdCommand.ExecuteReader
        cmbFormType.Items.Clear()
        cmbFormType.Items.Add("All")
        Do While drReader.Read = True
            cmbFormType.Items.Add(Trim(drReader.GetString(0)))
        Loop
        cmbFormType.Text = "All"

        cmdCommand = Nothing
        drReader = Nothing


        ' The list is filled before this line, so the current session code can match an existing
        ' item.
        cmbSessionCode.Text = Trim(G__CUR_SESSIONCODE)
        lblSessionDesc.Text = G__CUR_SESSIONDESC
        ' Assigned directly so the field holds the current session even if no change event runs
        ' for the combo.
        SessionCode = G__CUR_SESSIONCODE
        MyConnection.Close()
    End Sub
    ''' <summary>
    ''' Esc closes the form and Enter is turned into Tab, so Enter moves focus from field to field.
    ''' </summary>
    Private Sub frmFormSaleQuery_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = Keys.Escape Then  'Esc
            ExitPoint()
        ElseIf KeyAscii = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub cmbSessionCode_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSessionCode.SelectedValueChanged
        lblSessionDesc.Text = GetSessionDesciption(cmbSessionCode.Text)
        ' Implicit conversion of the combo text to Byte; text that is not a number from 0 to 255
        ' throws on conversion.
        SessionCode = cmbSessionCode.Text
    End Sub
    ''' <summary>
    ''' Digit-only entry: if GetDigit sets KeyAscii to 0, the key is marked handled and never
    ''' reaches the text box.
    ''' </summary>
    Private Sub txtReceiptNoFrom_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReceiptNoFrom.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtReceiptNoFrom.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtReceiptNoTo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReceiptNoTo.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtReceiptNoTo.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub ExitPoint()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Typing in either receipt-number box switches the export to the receipt-range filter.
    ''' </summary>
    Private Sub txtReceiptNoFrom_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReceiptNoFrom.GotFocus
        rdbReceipt.Checked = True
    End Sub

    Private Sub txtReceiptNoTo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReceiptNoTo.GotFocus
        rdbReceipt.Checked = True
    End Sub

    ''' <summary>
    ''' Focusing either receipt-date picker switches the export to the receipt-date filter.
    ''' </summary>
    Private Sub dtFrom_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtFrom.GotFocus
        rdbDate.Checked = True
    End Sub

    Private Sub dtTo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtTo.GotFocus
        rdbDate.Checked = True
    End Sub

    ''' <summary>
    ''' Refills cmbPart with "All" plus the parts of the chosen course, or the distinct parts of
    ''' every course when "All" is chosen. Empty text leaves the part list as it is.
    ''' </summary>
    Private Sub cmbCourseCode_SelectedValueChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim MyConnection As Object = New OleDbConnection
        Dim cmdCommand As OleDbCommand
        Dim drReader As OleDbDataReader
        MyConnection.ConnectionString = ConString
        MyConnection.Open()
        ' The description lookup runs for any non-empty text, including "All".
        If Trim(cmbCourseCode.Text) <> "" Then
            txtCourseDescription.Text = GetCourseDescToCourseCode(cmbCourseCode.Text)
            If Trim(cmbCourseCode.Text) <> "All" Then
                cmdCommand = New OleDbCommand("Select Part From P_Course_Part Where CourseCode='" + Trim(cmbCourseCode.Text) + "'", MyConnection)
            Else
                cmdCommand = New OleDbCommand("Select Distinct Part From P_Course_Part", MyConnection)
            End If

            drReader = cmdCommand.ExecuteReader
            cmbPart.Items.Clear()
            cmbPart.Items.Add("All")
            Do While drReader.Read = True
                cmbPart.Items.Add(Trim(drReader.GetString(0)))
            Loop
            ' Resetting to "All" means a part chosen for the previous course never carries over
            ' into the filter.
            cmbPart.Text = "All"
        End If
        MyConnection.Close()
    End Sub

    ''' <summary>
    ''' Builds the workbook in three stages: header rows 1 to 3, one data row per record from row 4,
    ''' then a total row below the last record.
    ''' </summary>
    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        Dim MyApplication As New Excel.Application
        Dim MyConnection As Object = New OleDbConnection
        Dim cmdCommand As OleDbCommand
        Dim GroupByStr As String
        Dim drReader As OleDbDataReader
        Dim TRow As Long
        Dim ReceiptParams As New List(Of String)
        MyConnection.ConnectionString = ConString
        MyConnection.Open()
        GroupByStr = ""

        ' Both ends of the receipt range are required, whichever tab is selected.
        If rdbReceipt.Checked = True And (Trim(txtReceiptNoFrom.Text) = "" Or Trim(txtReceiptNoTo.Text) = "") Then
            MsgBox("Must spesify the range of receipt no.", MsgBoxStyle.Critical)
            MyConnection.Close()
            Exit Sub
        End If

        ' Excel stays hidden until .Visible is set at the end, so the user only sees the finished
        ' sheet.
        With MyApplication
            .Caption = "List of Candidates"
            .Workbooks.Add()

            .Cells.Range("A1:P1").Merge()
            .Cells.Range("A1").Value = "List of Candidates (In Session: " + Trim(lblSessionDesc.Text) + ")"
            .Cells.Range("A1:P1").Font.Size = 16
            .Cells.Range("A1:P1").Font.Bold = True
            .Cells.Range("A1:P1").HorizontalAlignment = 3

            ' Row 2 is a placeholder; it is overwritten with GroupByStr once all filters are
            ' known.
            .Cells.Range("A2:P2").Merge()
            .Cells.Range("A2").Value = "Criteria :"
            .Cells.Range("A2:P2").Font.Size = 12
            .Cells.Range("A2:P2").Font.Bold = False
            .Cells.Range("A2:P2").HorizontalAlignment = 3

            .Cells.Range("A3").Value = "Course"
            .Cells.Range("A3").ColumnWidth = 8
            .Cells.Range("B3").Value = "Part"
            .Cells.Range("B3").ColumnWidth = 8
            .Cells.Range("C3").Value = "Candidate's Name"
            .Cells.Range("C3").ColumnWidth = 20
            .Cells.Range("D3").Value = "Father's Name"
            .Cells.Range("D3").ColumnWidth = 20
            .Cells.Range("E3").Value = "Form Type"
            .Cells.Range("E3").ColumnWidth = 20
            .Cells.Range("F3").Value = "Form Number"
            .Cells.Range("F3").ColumnWidth = 18
            .Cells.Range("G3").Value = "Receipt Number"
            .Cells.Range("G3").ColumnWidth = 15
            .Cells.Range("H3").Value = "Receipt Date"
            .Cells.Range("H3").ColumnWidth = 12
            .Cells.Range("I3").Value = "Submission Date"
            .Cells.Range("I3").ColumnWidth = 16
            .Cells.Range("J3").Value = "Counceling Date"
            .Cells.Range("J3").ColumnWidth = 20
            .Cells.Range("K3").Value = "Test Date & Time"
            .Cells.Range("K3").ColumnWidth = 20
            .Cells.Range("L3").Value = "Contact Number(s)"
            .Cells.Range("L3").ColumnWidth = 16
            .Cells.Range("M3").Value = "Marks %(X)"
            .Cells.Range("M3").ColumnWidth = 8
            .Cells.Range("N3").Value = "School Name (X)"
            .Cells.Range("N3").ColumnWidth = 20
            .Cells.Range("O3").Value = "Marks %(XII)"
            .Cells.Range("O3").ColumnWidth = 8
            .Cells.Range("P3").Value = "School Name (XII)"
            .Cells.Range("P3").ColumnWidth = 20
            .Cells.Range("Q3").Value = "Marks %(Graduation)"
            .Cells.Range("Q3").ColumnWidth = 8
            .Cells.Range("R3").Value = "College Name (Graduation)"
            .Cells.Range("R3").ColumnWidth = 20
            .Cells.Range("S3").Value = "Roll Number"
            .Cells.Range("S3").ColumnWidth = 10
            .Cells.Range("T3").Value = "Gender"
            .Cells.Range("T3").ColumnWidth = 10
            .Cells.Range("U3").Value = "Category"
            .Cells.Range("U3").ColumnWidth = 10
            .Cells.Range("V3").Value = "Enrollment Type"
            .Cells.Range("V3").ColumnWidth = 15
            .Cells.Range("W3").Value = "Aadhaar Number"
            .Cells.Range("W3").ColumnWidth = 15

            .Cells.Range("A3:W3").Font.Bold = True

            ' GroupByStr starts as "Having", and each active filter appends a phrase. For example,
            ' the receipt filter for 100 to 150 gives "Having Receipt Number from 100 to 150". If
            ' nothing is appended, row 2 is left blank.
            strCond = ""
            GroupByStr = "Having"
            If rdbDate.Checked = True Then
                strCond = " And V_Date >=" + MakeDateConstForDisp(dtFrom.Value, G__DATABASE_ENV) + " And V_Date <=" + MakeDateConstForDisp(dtTo.Value, G__DATABASE_ENV) + " "
                GroupByStr = GroupByStr + " Receipt date from " + dtFrom.Text + " to " + dtTo.Text
            End If
            If rdbReceipt.Checked = True Then
                ' Positional OleDb placeholders: the two values must be added in From, To order to
                ' match the two "?" marks.
                strCond = " And VSrNo >=?" + " And VSrNo <=?"
                ReceiptParams.Add(txtReceiptNoFrom.Text)
                ReceiptParams.Add(txtReceiptNoTo.Text)
                GroupByStr = GroupByStr + " Receipt Number from " + txtReceiptNoFrom.Text + " to " + txtReceiptNoTo.Text
            End If
            If rdbCDate.Checked = True Then
                ' CONVERT style 111 turns the datetime into a yyyy/mm/dd string and back, dropping
                ' the time of day. A 14:30 counseling on the To day therefore still passes the <=
                ' test.
                strCond = strCond + " And CONVERT(DATETIME,CONVERT(VARCHAR(10),CounselingDate, 111)) >=" + MakeDateConstForDisp(dtCDateFrom.Value, G__DATABASE_ENV) + " And CONVERT(DATETIME,CONVERT(VARCHAR(10),CounselingDate, 111)) <=" + MakeDateConstForDisp(dtCDateTo.Value, G__DATABASE_ENV) + " And IsCounseling='" + "Y" + "' And InterviewApplicable='" + "Y" + "' "
                GroupByStr = GroupByStr + " Counceling date from " + dtCDateFrom.Text + " to " + dtCDateTo.Text
            End If
            ' Same date-only comparison for test dates; only rows with a test and an interview
            ' marked 'Y' can match.
            If rdbTDate.Checked = True Then
                strCond = strCond + " And CONVERT(DATETIME,CONVERT(VARCHAR(10),TestExamDate, 111)) >=" + MakeDateConstForDisp(dtTDateFrom.Value, G__DATABASE_ENV) + " And CONVERT(DATETIME,CONVERT(VARCHAR(10),TestExamDate, 111)) <=" + MakeDateConstForDisp(dtTDateTo.Value, G__DATABASE_ENV) + " And IsTestExam='" + "Y" + "' And InterviewApplicable='" + "Y" + "' "
                GroupByStr = GroupByStr + " Test date from " + dtTDateFrom.Text + " to " + dtTDateTo.Text
            End If
            ' Course, part, submission, form-type and enrollment filters and the ordering apply
            ' only on TabPage1; TabPage2 adds nothing to strCond.
            If Trim(TabControl1.SelectedTab.Name) = "TabPage1" Then
                If Trim(cmbCourseCode.Text) <> "All" Then
                    strCond = strCond + " And CourseCode='" + Trim(cmbCourseCode.Text) + "'"
                    GroupByStr = GroupByStr + " for the Course " + Trim(cmbCourseCode.Text)
                End If
                If Trim(cmbPart.Text) <> "All" Then
                    If Trim(cmbCourseCode.Text) <> "All" Then
                        ' With a specific course, the part sequence number is looked up for that
                        ' course and part; with "All", it is looked up by part name alone.
                        strCond = strCond + " And Part_Seq_No=" + CStr(GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text)) + ""
                    Else
                        strCond = strCond + " And Part_Seq_No=" + CStr(GetPartSeqNo(cmbPart.Text)) + ""
                    End If
                    GroupByStr = GroupByStr + " part " + Trim(cmbPart.Text)
                End If

                If chkOnlySubmittedForm.Checked = True Then
                    strCond = strCond + " And FormSubmitted='Y'"
                    GroupByStr = GroupByStr + " submitted the form " + Trim(cmbCourseCode.Text)
                End If

                If Trim(cmbFormType.Text) <> "All" Then
                    ' The form-type list holds descriptions, so the chosen description is turned
                    ' into its code before it is compared with FormTypeCode.
                    strCond = strCond + " And FormTypeCode='" + Trim(GetFormTypeCodeToDesc(cmbFormType.Text)) + "'"
                    GroupByStr = GroupByStr + " Form Type: " + Trim(cmbFormType.Text)
                End If

                If Trim(cmbEnrollmentType.Text) <> "All" Then
                    strCond = strCond + " And EnrollType='" + Trim(cmbEnrollmentType.Text) + "'"
                    GroupByStr = GroupByStr + " Enrollment Type: " + Trim(cmbEnrollmentType.Text)
                End If

                ' Order By is appended last because strCond follows the Where clause directly; any
                ' filter added after this line would land after Order By.
                strCond = strCond + " Order By CourseCode,Part_Seq_No "
            ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage2" Then

            End If

            If Trim(GroupByStr = "Having") Then
                GroupByStr = ""
            End If
            .Cells.Range("A2").Value = GroupByStr

            ' Every fragment in strCond starts with " And " so it can follow SessionCode directly.
            ' The session code is inserted as an unquoted number taken from the SessionCode field.
            cmdCommand = New OleDbCommand("Select VSrNo,V_Type,V_Date,SessionCode,FormTypeCode,FormNoPrefix,Form_No,CourseCode,Part_Seq_No,Amount,CandidateName,FatherName,UserCode,SubmissionDate,InterviewApplicable,IsCounseling,CounselingDate,IsTestExam,TestExamDate,NoOfMinutes,FormSubmitted,ContactNos,MarksPer_H,PreSchool_H,MarksPer_I,PreSchool_I,MarksPer_G,PreSchool_G,RollNo,Gender,Category,EnrollType,AadhaarNo From P_FormSale Where Flag='O' And SessionCode=" + CStr(SessionCode) + strCond, MyConnection)
            ' ReceiptParams is empty unless the receipt filter is active, so the other filter
            ' modes add no parameters.
            For Each ParamValue As String In ReceiptParams
                cmdCommand.Parameters.AddWithValue("?", ParamValue)
            Next
            drReader = cmdCommand.ExecuteReader

            ' Rows 1 to 3 hold the title, the criteria and the column headers, so data starts at
            ' row 4.
            TRow = 4
            Do While drReader.Read = True
                ' Values are read by ordinal in the order of the Select list above; reordering
                ' that list shifts every index used here.
                .Cells.Range("A" + Trim(CStr(TRow))).Value = Trim(drReader.GetString(7))
                .Cells.Range("B" + Trim(CStr(TRow))).Value = Trim(GetPart(drReader.GetString(7), drReader.GetByte(8)))
                .Cells.Range("C" + Trim(CStr(TRow))).Value = Trim(drReader.GetString(10))
                .Cells.Range("D" + Trim(CStr(TRow))).Value = Trim(drReader.GetString(11))
                .Cells.Range("E" + Trim(CStr(TRow))).Value = GetFormTypeDescToCode(drReader.GetString(4))
                ' The form number is the trimmed prefix followed by the numeric Form_No, written
                ' as one text value.
                .Cells.Range("F" + Trim(CStr(TRow))).Value = Trim(drReader.GetString(5)) + CStr(drReader.GetInt64(6))
                .Cells.Range("G" + Trim(CStr(TRow))).Value = drReader.GetInt64(0)
                ' The receipt date is written as formatted text, while the submission date below
                ' stays a real date with a number format.
                .Cells.Range("H" + Trim(CStr(TRow))).Value = Format(drReader.GetDateTime(2), "dd-MMM-yyyy")
                If Trim(drReader.GetString(20)) = "Y" Then
                    .Cells.Range("I" + Trim(CStr(TRow))).Value = drReader.GetDateTime(13)
                    .Cells.Range("I" + Trim(CStr(TRow))).NumberFormat = "dd-MMM-yyyy"
                End If
                ' Counseling date appears only when both InterviewApplicable and IsCounseling are
                ' 'Y'; otherwise the cell shows N/A.
                If Trim(drReader.GetString(14)) = "Y" And Trim(drReader.GetString(15)) = "Y" Then
                    .Cells.Range("J" + Trim(CStr(TRow))).Value = drReader.GetDateTime(16)
                    .Cells.Range("J" + Trim(CStr(TRow))).NumberFormat = "dd-MMM-yyyy hh:mm AM/PM"
                Else
                    .Cells.Range("J" + Trim(CStr(TRow))).Value = "N/A"
                End If
                If Trim(drReader.GetString(14)) = "Y" And Trim(drReader.GetString(17)) = "Y" Then
                    .Cells.Range("K" + Trim(CStr(TRow))).Value = drReader.GetDateTime(18)
                    .Cells.Range("K" + Trim(CStr(TRow))).NumberFormat = "dd-MMM-yyyy hh:mm AM/PM"
                Else
                    .Cells.Range("K" + Trim(CStr(TRow))).Value = "N/A"
                End If
                ' The leading apostrophe makes Excel store the value as text, which keeps leading
                ' zeros and stops long digit strings from turning into numbers.
                .Cells.Range("L" + Trim(CStr(TRow))).Value = "'" + Trim(drReader.GetString(21))
                ' A stored mark of 0 is shown as an empty cell rather than 0; the school and
                ' college marks and the roll number are treated the same way.
                .Cells.Range("M" + Trim(CStr(TRow))).Value = IIf(drReader.GetDouble(22) = 0, "", drReader.GetDouble(22))
                .Cells.Range("N" + Trim(CStr(TRow))).Value = Trim(drReader.GetString(23))
                .Cells.Range("O" + Trim(CStr(TRow))).Value = IIf(drReader.GetDouble(24) = 0, "", drReader.GetDouble(24))
                .Cells.Range("P" + Trim(CStr(TRow))).Value = Trim(drReader.GetString(25))
                .Cells.Range("Q" + Trim(CStr(TRow))).Value = IIf(drReader.GetDouble(26) = 0, "", drReader.GetDouble(26))
                .Cells.Range("R" + Trim(CStr(TRow))).Value = Trim(drReader.GetString(27))
                .Cells.Range("S" + Trim(CStr(TRow))).Value = IIf(drReader.GetInt64(28) = 0, "", drReader.GetInt64(28))
                .Cells.Range("T" + Trim(CStr(TRow))).Value = Trim(drReader.GetString(29))
                .Cells.Range("U" + Trim(CStr(TRow))).Value = Trim(drReader.GetString(30))
                .Cells.Range("V" + Trim(CStr(TRow))).Value = Trim(drReader.GetString(31))
                .Cells.Range("W" + Trim(CStr(TRow))).Value = "'" + Trim(drReader.GetString(32))
                ' After the loop, TRow points one past the last data row. For example, three
                ' records leave TRow at 7, so borders cover A3:W6 and the total goes in A7.
                TRow = TRow + 1
            Loop
            ' With no records TRow stays 4, so the border covers only the header row A3:W3.
            .Cells.Range("A3:W" + Trim(CStr(TRow - 1))).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            .Cells.Range("A3:W" + Trim(CStr(TRow - 1))).Font.Size = 10

            ' TRow - 4 equals the number of rows read; with no matches this prints 0 in A4.
            .Cells.Range("A" + Trim(CStr(TRow))).Value = "Total Candidates : " + Trim(CStr(TRow - 4))
            .Cells.Range("A" + Trim(CStr(TRow))).Font.Bold = True
            .Cells.Range("A" + Trim(CStr(TRow))).Font.Size = 10
            cmdCommand = Nothing
            drReader = Nothing
            .Visible = True
        End With
        MyConnection.Close()
    End Sub

    ''' <summary>
    ''' Focusing either counseling-date picker switches the export to the counseling-date filter.
    ''' </summary>
    Private Sub dtCDateTo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtCDateTo.GotFocus
        rdbCDate.Checked = True
    End Sub

    ''' <summary>
    ''' Focusing either test-date picker switches the export to the test-date filter.
    ''' </summary>
    Private Sub dtTDateFrom_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtTDateFrom.GotFocus
        rdbTDate.Checked = True
    End Sub

    Private Sub dtCDateFrom_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtCDateFrom.GotFocus
        rdbCDate.Checked = True
    End Sub

    Private Sub dtTDateTo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtTDateTo.GotFocus
        rdbTDate.Checked = True
    End Sub
End Class
