' Builds three fee-due reports for one session and sends each to a new Excel workbook that is made
' visible once all rows are written. On load the session and course lists are filled from
' P_Session and P_Course, and choosing a course fills the part list from P_Course_Part. cmdSend
' picks a report by radio button: a per-student list of fee heads, a per-student list of voucher
' totals, or a list of fee-head totals. Each report first checks the course/part and installment
' inputs, then builds the shared strCond filter and strHeading title. It queries continuing
' students and asks GetBallanceAmount for each pair of student and voucher type/fee head, using
' only positive balances.
Imports system.Data.OleDb

Public Class frmDefaulterList
    ''' <summary>
    ''' Set from the session combo when its value changes. The reports in this form read the session
    ''' from cmbSessionCode.Text through Val instead of from this field.
    ''' </summary>
    Dim SessionCode As Byte
    ''' <summary>
    ''' Extra SQL appended to the student query's WHERE clause. When one course is chosen it holds a
    ''' single '?' for the course code, which must be bound after the session parameter. A chosen
    ''' part is added as a literal Part_Seq_No.
    ''' </summary>
    Dim strCond As String
    ''' <summary>
    ''' Text appended to the report's title row. Each report clears it, and strCond too, at its
    ''' start, so neither carries over between runs.
    ''' </summary>
    Dim strHeading As String

    Private Sub frmDefaulterList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim con As New OleDbConnection
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        con.ConnectionString = ConString
        con.Open()
        ' The Finally closes the connection even if a query or combo fill fails.
        Try
        MdiParent = MDIParent1
        cmd = New OleDbCommand("Select SessionCode From P_Session", con)
        dr = cmd.ExecuteReader()
        While dr.Read()
            ' Session codes are read as a byte column and turned into text for the list.
            cmbSessionCode.Items.Add(Trim(dr.GetByte(0)))
        End While
        dr.Close()
        cmd = Nothing
        dr = Nothing
        'shows course
        cmd = New OleDbCommand("Select CourseCode From P_Course", con)
        dr = cmd.ExecuteReader()
        ' The course list is cleared before filling so it does not hold duplicates.
        cmbCourseCode.Items.Clear()
        While dr.Read()
            cmbCourseCode.Items.Add(Trim(dr.GetString(0)))
        End While
        dr.Close()
        cmd = Nothing
        dr = Nothing
        ' The default session code and its description come from global values, not from the query
        ' results.
        cmbSessionCode.Text = Trim(G__CUR_SESSIONCODE)
        lblSessionDesc.Text = G__CUR_SESSIONDESC
        Finally
            con.Close()
        End Try
        ' Set after the connection is closed, so Summary is the default report when the form
        ' opens.
        rdbSummary.Checked = True
    End Sub
    Private Sub frmDefaulterList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' Esc closes the form through ExitPoint, and Enter is turned into a Tab so focus moves to
        ' the next control.
        If KeyAscii = vbKeyEscape Then ExitPoint()
        If KeyAscii = vbKeyReturn Then SendKeys.Send("{TAB}")
        ' KeyAscii is written back unchanged. The key is only swallowed when its code is 0.
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub cmbSessionCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSessionCode.SelectedValueChanged
        Dim SesssionCode As Byte
        Dim SessionDesc As String
        ' The combo text is converted implicitly to Byte, so text that is not a number from 0 to
        ' 255 throws here.
        SesssionCode = cmbSessionCode.Text
        SessionDesc = GetSessionDesciption(SesssionCode)
        lblSessionDesc.Text = SessionDesc
        ' Keeps the form-level session field in step with the combo.
        SessionCode = cmbSessionCode.Text
    End Sub
    Private Sub ExitPoint()
        Me.Close()
    End Sub
    ''' <summary>
    ''' When all courses are checked, the course and part combos are disabled. The reports then skip
    ''' the course and part filter whatever the combos show.
    ''' </summary>
    Private Sub chkAll1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll1.CheckedChanged
        If chkAll1.CheckState = CheckState.Checked Then
            cmbCourseCode.Enabled = False
            cmbPart.Enabled = False
        Else
            cmbCourseCode.Enabled = True
            cmbPart.Enabled = True
        End If
    End Sub
    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim con As New OleDbConnection

        con.ConnectionString = ConString
        con.Open()

        ' If the course text is blank, the description and the part list are left as they were.
        If Trim(cmbCourseCode.Text) <> "" Then
            txtCourseDescription.Text = GetCourseDescToCourseCode(cmbCourseCode.Text)

            'now fill up part
            cmd = New OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", con)
            ' OleDb binds '?' by position, so the parameter name is only a label.
            cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            dr = cmd.ExecuteReader()
            cmbPart.Items.Clear()
            ' "All" is always the first part. The reports read "All" as meaning no Part_Seq_No
            ' filter.
            cmbPart.Items.Add("All")
            While dr.Read()
                cmbPart.Items.Add(Trim(dr.GetString(0)))
            End While
            ' Each course change resets the part choice to All.
            cmbPart.Text = "All"
        End If

        con.Close()
    End Sub
    Private Sub txtTillInstNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTillInstNo.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' GetDigit checks the key against the current text in unsigned-integer mode. A KeyAscii of
        ' 0 afterwards is treated as a rejected key and marked handled.
        GetDigit(txtTillInstNo.Text, KeyAscii, Mode.UnsignedInt)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub cmdSend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        ' Reports run only from TabPage1, and the TabPage2 branch does nothing. If neither Summary
        ' nor Details is checked, the fee-head report runs. The wait window is shown before the
        ' report and hidden after it returns, including after a validation message.
        If Trim(TabControl1.SelectedTab.Name) = "TabPage1" Then
            ShowWaitWindow()
            If rdbSummary.Checked Then
                DefaulterListSummary()
            ElseIf rdbDetails.Checked Then
                DefaulterListDetails()
            Else
                FH_WiseDue()
            End If
            HideWaitWindow()
        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage2" Then
        End If
    End Sub
    ''' <summary>
    ''' Writes one Excel row for each positive balance per student, voucher type and fee head in
    ''' columns A–H. A student's identity appears only on their first row, and the voucher name only
    ''' where the type changes. A blue subtotal row follows each student who owes something, and a
    ''' red grand total row comes at the end.
    ''' </summary>
    Private Sub DefaulterListDetails()
        Dim i As Long
        Dim Con As New OleDbConnection
        Dim Cmd As OleDbCommand
        Dim Cmd1 As OleDbCommand
        Dim Dr As OleDbDataReader
        Dim Dr1 As OleDbDataReader
        Dim Amount As Double
        Dim xlapp As Excel.Application
        Dim G_Tot As Double
        Dim SubTotal As Double
        Dim VCode As Byte
        Dim FirstTime As Byte

        Con.ConnectionString = ConString
        Con.Open()

        VCode = 0
        SubTotal = 0
        G_Tot = 0

        strCond = ""
        strHeading = ""

        If chkAll1.CheckState = CheckState.Unchecked Then

        End If
        If chkAll1.CheckState = CheckState.Unchecked Then
            ' With a single course selected, a blank course is refused before any workbook is
            ' created.
            If Trim(cmbCourseCode.Text) = "" Then
                MsgBox("Must select course code or check all courses.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
                Con.Close()
                Exit Sub
            End If
            ' This '?' follows SessionCode=? in the query, so the course parameter is added
            ' second.
            strCond = " And CourseCode=? "
            strHeading = " Of Course '" & Trim(cmbCourseCode.Text) & "' "

            If Trim(cmbPart.Text) = "All" Then
            Else
                ' The part number is looked up from course and part name and placed into the SQL
                ' as a literal.
                strCond &= " And Part_Seq_No=" & GetPartSeqNo(Trim(cmbCourseCode.Text), Trim(cmbPart.Text)) & " "
                strHeading &= Trim(cmbPart.Text)
            End If
        End If
        ' Val rejects blank, non-numeric, zero or negative text. Later, Byte.Parse needs the text
        ' to parse as a value from 0 to 255.
        If Trim(txtTillInstNo.Text) = "" Or Val(txtTillInstNo.Text) <= 0 Then
            MsgBox("Must Enter Till Installment No.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            Con.Close()
            Exit Sub
        End If
        ' For example, course BA, part "Part I" and installment 3 give " Of Course 'BA' Part I
        ' Till Inst. No 3". With all courses checked, only " Till Inst. No 3" is used.
        strHeading &= " Till Inst. No " & Trim(txtTillInstNo.Text)

        ' A new Excel instance with an empty workbook. Every Cells call below writes to its active
        ' sheet, and it stays hidden until the end.
        xlapp = New Excel.Application
        xlapp.Caption = "Defaulter List"
        xlapp.Workbooks.Add()

        ' Rows 1–3 are merged title rows and row 4 holds column headers, so data starts at row 5.
        xlapp.Cells.Range("A1:I1").Merge()
        xlapp.Cells.Range("A1").Value = G__COMPANYNAME
        xlapp.Cells.Range("A1:I1").Font.Size = 18
        xlapp.Cells.Range("A1:I1").Font.Bold = True
        xlapp.Cells.Range("A1:I1").HorizontalAlignment = 3

        xlapp.Cells.Range("A2:I2").Merge()
        xlapp.Cells.Range("A2").Value = "Defaulter List " & strHeading
        xlapp.Cells.Range("A2:I2").Font.Size = 16
        xlapp.Cells.Range("A2:I2").Font.Bold = True
        xlapp.Cells.Range("A2:I2").HorizontalAlignment = 3

        xlapp.Cells.Range("A3:I3").Merge()
        xlapp.Cells.Range("A3").Value = "In Session: " & Trim(lblSessionDesc.Text)
        xlapp.Cells.Range("A3:I3").Font.Size = 16
        xlapp.Cells.Range("A3:I3").Font.Bold = True
        xlapp.Cells.Range("A3:I3").HorizontalAlignment = 3

        xlapp.Cells.Range("A4").Value = "Reg. No."
        xlapp.Cells.Range("A4").ColumnWidth = 10
        xlapp.Cells.Range("B4").Value = "Student's Name"
        xlapp.Cells.Range("B3").ColumnWidth = 25
        xlapp.Cells.Range("C4").Value = "Course"
        xlapp.Cells.Range("C4").ColumnWidth = 10
        xlapp.Cells.Range("D4").Value = "Part"
        xlapp.Cells.Range("D4").ColumnWidth = 10
        xlapp.Cells.Range("E4").Value = "Section"
        xlapp.Cells.Range("E4").ColumnWidth = 10
        xlapp.Cells.Range("F4").Value = "Voucher"
        xlapp.Cells.Range("F4").ColumnWidth = 15
        xlapp.Cells.Range("G4").Value = "Fee Head"
        xlapp.Cells.Range("G4").ColumnWidth = 20
        xlapp.Cells.Range("H4").Value = "Due Amount"
        xlapp.Cells.Range("H4").ColumnWidth = 14

        xlapp.Cells.Range("A4:H4").Font.Size = 12
        xlapp.Cells.Range("A4:H4").Font.Bold = True

        ' Only students with Status 'Continue' enrolled in the chosen session are read. Columns
        ' are read by position: 0 registration number as Int64, 1 name, 2 course, 3 part number as
        ' Byte, 4 section.
        Cmd = New OleDbCommand("Select P_Student.Registration_No,StudentName,CourseCode,Part_Seq_No,PartSection From P_Student,P_StudentInPart" & _
                " Where Status='Continue' And P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=?" & strCond, Con)
        Cmd.Parameters.Add(New OleDb.OleDbParameter("@SessionCode", Val(cmbSessionCode.Text)))
        If chkAll1.CheckState = CheckState.Unchecked Then Cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        Dr = Cmd.ExecuteReader()
        ' i is the next free worksheet row. Every written row, subtotal included, advances it.
        i = 5
        While Dr.Read()
            ' Both are reset for each student, so each student's first row carries their identity
            ' and a voucher name.
            FirstTime = 0
            VCode = 0
            ' Distinct voucher type/fee head pairs for the session, ordered by V_Type, so rows of
            ' the same voucher type come one after another. The VCode comparison relies on this.
            Cmd1 = New OleDbCommand("Select Distinct V_Type,FH_Code From P_FH_InVoucher Where SessionCode=? Order By V_Type,FH_Code", Con)
            Cmd1.Parameters.Add(New OleDb.OleDbParameter("@SessionCode", Val(cmbSessionCode.Text)))
            Cmd1.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(Dr.GetString(2))))
            Dr1 = Cmd1.ExecuteReader()
            While Dr1.Read()
                ' Asks for the student's balance for this voucher type and fee head up to the
                ' given installment. The arguments are registration number, part number, 1, the
                ' installment as a byte, voucher type and fee head code.
                Amount = GetBallanceAmount(Dr.GetInt64(0), Dr.GetByte(3), 1, Byte.Parse(txtTillInstNo.Text), Dr1.GetByte(0), Dr1.GetString(1))
                If Amount > 0 Then
                    If FirstTime = 0 Then
                        xlapp.Cells.Range("A" & Trim(i)).Value = Dr.GetInt64(0)
                        xlapp.Cells.Range("B" & Trim(i)).Value = Trim(Dr.GetString(1))
                        xlapp.Cells.Range("C" & Trim(i)).Value = Trim(Dr.GetString(2))
                        xlapp.Cells.Range("D" & Trim(i)).Value = Trim(GetPart(Dr.GetString(2), Dr.GetByte(3)))
                        xlapp.Cells.Range("E" & Trim(i)).Value = Trim(Dr.GetString(4))
                    End If
                    FirstTime = 1
                    ' For example, pairs (1,A), (1,B), (2,A) all owing give voucher names on the
                    ' first and third rows only.
                    If VCode <> Dr1.GetByte(0) Then
                        xlapp.Cells.Range("F" & Trim(i)).Value = Trim(GetVoucherTypeNameToCode(Dr1.GetByte(0)))
                    End If
                    xlapp.Cells.Range("G" & Trim(i)).Value = Trim(GetFH_DescToFH_Code(Dr1.GetString(1)))
                    xlapp.Cells.Range("H" & Trim(i)).Value = FormatNum(Amount, 2)
                    xlapp.Cells.Range("A" & Trim(i) & ":H" & Trim(i)).Font.Size = 10
                    VCode = Dr1.GetByte(0)
                    ' SubTotal collects one student's dues and G_Tot collects everyone's.
                    SubTotal = SubTotal + Amount
                    G_Tot = G_Tot + Amount
                    i = i + 1
                End If
            End While
            Dr1.Close()
            ' Students with nothing due produce no rows at all, not even a subtotal.
            If SubTotal > 0 Then
                xlapp.Cells.Range("G" & Trim(i)).Value = "Sub Total:-"
                xlapp.Cells.Range("H" & Trim(i)).Value = FormatNum(SubTotal, 2)
                xlapp.Cells.Range("G" & Trim(i) & ":H" & Trim(i)).Font.Size = 12
                xlapp.Cells.Range("G" & Trim(i) & ":H" & Trim(i)).Font.Bold = True
                xlapp.Cells.Range("G" & Trim(i) & ":H" & Trim(i)).Font.Color = RGB(0, 0, 255)
                i = i + 1
            End If
            SubTotal = 0
        End While

        ' The grand total row is always written, even when it is 0.
        xlapp.Cells.Range("G" & Trim(i)).Value = "Grand Total:-"
        xlapp.Cells.Range("H" & Trim(i)).Value = FormatNum(G_Tot, 2)
        xlapp.Cells.Range("G" & Trim(i) & ":H" & Trim(i)).Font.Size = 12
        xlapp.Cells.Range("G" & Trim(i) & ":H" & Trim(i)).Font.Bold = True
        xlapp.Cells.Range("G" & Trim(i) & ":H" & Trim(i)).Font.Color = RGB(255, 0, 0)

        ' Borders run from the header row to the last row above the grand total. With no data
        ' rows, i is 5, so only A4:H4 is bordered.
        xlapp.Cells.Range("A4:H" & Trim(i - 1)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous

        Cmd = Nothing
        Dr = Nothing

        xlapp.Visible = True
        Con.Close()
    End Sub
    ''' <summary>
    ''' Writes one row per student per voucher type, with dues summed across that voucher's fee
    ''' heads in columns A–G. A student subtotal follows, and a grand total comes at the end.
    ''' </summary>
    Private Sub DefaulterListSummary()
        Dim i As Long
        Dim Con As New OleDbConnection
        Dim Cmd As OleDbCommand
        Dim Cmd1 As OleDbCommand
        Dim Dr As OleDbDataReader
        Dim Dr1 As OleDbDataReader
        Dim Amount As Double
        Dim xlapp As Excel.Application
        Dim G_Tot As Double
        Dim SubTotal As Double
        Dim VCode As Byte
        Dim FirstTime As Byte
        Dim TTot As Double

        Con.ConnectionString = ConString
        Con.Open()

        VCode = 0
        SubTotal = 0
        G_Tot = 0
        TTot = 0

        strCond = ""
        strHeading = ""

        If chkAll1.CheckState = CheckState.Unchecked Then
            If Trim(cmbCourseCode.Text) = "" Then
                MsgBox("Must select course code or check all courses.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
                Con.Close()
                Exit Sub
            End If
            strCond = " And CourseCode=? "
            strHeading = " Of Course '" & Trim(cmbCourseCode.Text) & "' "

            If Trim(cmbPart.Text) = "All" Then
            Else
                strCond &= " And Part_Seq_No=" & GetPartSeqNo(Trim(cmbCourseCode.Text), Trim(cmbPart.Text)) & " "
                strHeading &= Trim(cmbPart.Text)
            End If
        End If
        If Trim(txtTillInstNo.Text) = "" Or Val(txtTillInstNo.Text) <= 0 Then
            MsgBox("Must Enter Till Installment No.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            Con.Close()
            Exit Sub
        End If
        strHeading &= " Till Inst. No " & Trim(txtTillInstNo.Text)

        xlapp = New Excel.Application
        xlapp.Caption = "Defaulter List"
        xlapp.Workbooks.Add()

        xlapp.Cells.Range("A1:G1").Merge()
        xlapp.Cells.Range("A1").Value = G__COMPANYNAME
        xlapp.Cells.Range("A1:G1").Font.Size = 18
        xlapp.Cells.Range("A1:G1").Font.Bold = True
        xlapp.Cells.Range("A1:G1").HorizontalAlignment = 3

        xlapp.Cells.Range("A2:G2").Merge()
        xlapp.Cells.Range("A2").Value = "Defaulter List " & strHeading
        xlapp.Cells.Range("A2:G2").Font.Size = 16
        xlapp.Cells.Range("A2:G2").Font.Bold = True
        xlapp.Cells.Range("A2:G2").HorizontalAlignment = 3

        xlapp.Cells.Range("A3:G3").Merge()
        xlapp.Cells.Range("A3").Value = "In Session: " & Trim(lblSessionDesc.Text)
        xlapp.Cells.Range("A3:G3").Font.Size = 16
        xlapp.Cells.Range("A3:G3").Font.Bold = True
        xlapp.Cells.Range("A3:G3").HorizontalAlignment = 3

        xlapp.Cells.Range("A4").Value = "Reg. No."
        xlapp.Cells.Range("A4").ColumnWidth = 10
        xlapp.Cells.Range("B4").Value = "Student's Name"
        xlapp.Cells.Range("B3").ColumnWidth = 25
        xlapp.Cells.Range("C4").Value = "Course"
        xlapp.Cells.Range("C4").ColumnWidth = 10
        xlapp.Cells.Range("D4").Value = "Part"
        xlapp.Cells.Range("D4").ColumnWidth = 10
        xlapp.Cells.Range("E4").Value = "Section"
        xlapp.Cells.Range("E4").ColumnWidth = 10
        xlapp.Cells.Range("F4").Value = "Voucher"
        xlapp.Cells.Range("F4").ColumnWidth = 15
        xlapp.Cells.Range("G4").Value = "Due Amount"
        xlapp.Cells.Range("G4").ColumnWidth = 14

        xlapp.Cells.Range("A4:G4").Font.Size = 12
        xlapp.Cells.Range("A4:G4").Font.Bold = True

        Cmd = New OleDbCommand("Select P_Student.Registration_No,StudentName,CourseCode,Part_Seq_No,PartSection From P_Student,P_StudentInPart" & _
                " Where Status='Continue' And P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=?" & strCond, Con)
        Cmd.Parameters.Add(New OleDb.OleDbParameter("@SessionCode", Val(cmbSessionCode.Text)))
        If chkAll1.CheckState = CheckState.Unchecked Then Cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        Dr = Cmd.ExecuteReader()
        i = 5
        While Dr.Read()
            FirstTime = 0
            ' The same ordered pair query as the detail report, bound only to the session.
            Cmd1 = New OleDbCommand("Select Distinct V_Type,FH_Code From P_FH_InVoucher Where SessionCode=? Order By V_Type,FH_Code", Con)
            Cmd1.Parameters.Add(New OleDb.OleDbParameter("@SessionCode", Val(cmbSessionCode.Text)))
            Dr1 = Cmd1.ExecuteReader()
            ' TTot holds the running total of the current voucher type for this student. It starts
            ' at 0 for each student.
            TTot = 0
            VCode = 0
            While Dr1.Read()
                Amount = GetBallanceAmount(Dr.GetInt64(0), Dr.GetByte(3), 1, Byte.Parse(txtTillInstNo.Text), Dr1.GetByte(0), Dr1.GetString(1))
                ' Once TTot is positive, later amounts for the student also enter this branch even
                ' if they are zero or negative. They are then added to the voucher, student and
                ' grand totals.
                If Amount > 0 Or TTot > 0 Then
                    If FirstTime = 0 Then
                        xlapp.Cells.Range("A" & Trim(i)).Value = Dr.GetInt64(0)
                        xlapp.Cells.Range("B" & Trim(i)).Value = Trim(Dr.GetString(1))
                        xlapp.Cells.Range("C" & Trim(i)).Value = Trim(Dr.GetString(2))
                        xlapp.Cells.Range("D" & Trim(i)).Value = Trim(GetPart(Dr.GetString(2), Dr.GetByte(3)))
                        xlapp.Cells.Range("E" & Trim(i)).Value = Trim(Dr.GetString(4))
                    End If
                    FirstTime = 1
                    ' When the voucher type changes, the previous voucher's row is written and the
                    ' next row begins. For example, (1,A)=100, (1,B)=50, (2,A)=30: reaching (2,A)
                    ' writes voucher 1 with 150, then TTot restarts at 30.
                    If VCode <> Dr1.GetByte(0) And VCode <> 0 And TTot <> 0 Then
                        xlapp.Cells.Range("F" & Trim(i)).Value = Trim(GetVoucherTypeNameToCode(VCode))
                        xlapp.Cells.Range("G" & Trim(i)).Value = FormatNum(TTot, 2)
                        TTot = 0
                        i = i + 1
                    End If
                    ' Sets the font of the row that is about to be filled.
                    xlapp.Cells.Range("A" & Trim(i) & ":G" & Trim(i)).Font.Size = 10
                    VCode = Dr1.GetByte(0)
                    TTot = TTot + Amount
                    SubTotal = SubTotal + Amount
                    G_Tot = G_Tot + Amount
                End If
            End While
            Dr1.Close()
            ' Writes the last voucher's total after all pairs for the student have been read.
            If TTot > 0 Then
                xlapp.Cells.Range("F" & Trim(i)).Value = Trim(GetVoucherTypeNameToCode(VCode))
                xlapp.Cells.Range("G" & Trim(i)).Value = FormatNum(TTot, 2)
                i = i + 1
            End If
            ' The subtotal row uses F:G here, not the G:H used in the detail layout.
            If SubTotal > 0 Then
                xlapp.Cells.Range("F" & Trim(i)).Value = "Sub Total:-"
                xlapp.Cells.Range("G" & Trim(i)).Value = FormatNum(SubTotal, 2)
                xlapp.Cells.Range("F" & Trim(i) & ":G" & Trim(i)).Font.Size = 12
                xlapp.Cells.Range("F" & Trim(i) & ":G" & Trim(i)).Font.Bold = True
                xlapp.Cells.Range("F" & Trim(i) & ":G" & Trim(i)).Font.Color = RGB(0, 0, 255)
                i = i + 1
            End If
            SubTotal = 0
        End While

        ' The grand total is written on the row after the last student, even when it is 0.
        xlapp.Cells.Range("F" & Trim(i)).Value = "Grand Total:-"
        xlapp.Cells.Range("G" & Trim(i)).Value = FormatNum(G_Tot, 2)
        xlapp.Cells.Range("F" & Trim(i) & ":G" & Trim(i)).Font.Size = 12
        xlapp.Cells.Range("F" & Trim(i) & ":G" & Trim(i)).Font.Bold = True
        xlapp.Cells.Range("F" & Trim(i) & ":G" & Trim(i)).Font.Color = RGB(255, 0, 0)

        ' Borders cover the header through the last voucher or subtotal row and leave out the
        ' grand total row.
        xlapp.Cells.Range("A4:G" & Trim(i - 1)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous

        Cmd = Nothing
        Dr = Nothing

        xlapp.Visible = True
        Con.Close()

    End Sub
    ''' <summary>
    ''' Reverses the loops used by the other reports. The outer loop goes over voucher type/fee head
    ''' pairs and the inner loop over students, and each pair's positive balances are added up. One
    ''' row is written per pair with a positive total, and there are no per-student rows.
    ''' </summary>
    Private Sub FH_WiseDue()
        Dim i As Long
        Dim Con As New OleDbConnection
        Dim Cmd As OleDbCommand
        Dim Cmd1 As OleDbCommand
        Dim Dr As OleDbDataReader
        Dim Dr1 As OleDbDataReader
        Dim Amount As Double
        Dim xlapp As Excel.Application
        Dim G_Tot As Double
        Dim VCode As Byte
        Dim SubTotal As Double

        Con.ConnectionString = ConString
        Con.Open()

        VCode = 0
        SubTotal = 0
        G_Tot = 0

        strCond = ""
        strHeading = ""

        If chkAll1.CheckState = CheckState.Unchecked Then
            If Trim(cmbCourseCode.Text) = "" Then
                MsgBox("Must select course code or check all courses.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
                Con.Close()
                Exit Sub
            End If
            strCond = " And CourseCode=? "
            strHeading = " Of Course '" & Trim(cmbCourseCode.Text) & "' "

            If Trim(cmbPart.Text) = "All" Then
            Else
                strCond &= " And Part_Seq_No=" & GetPartSeqNo(Trim(cmbCourseCode.Text), Trim(cmbPart.Text)) & " "
                strHeading &= Trim(cmbPart.Text)
            End If
        End If
        If Trim(txtTillInstNo.Text) = "" Or Val(txtTillInstNo.Text) <= 0 Then
            MsgBox("Must Enter Till Installment No.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            Con.Close()
            Exit Sub
        End If
        strHeading &= " Till Inst. No " & Trim(txtTillInstNo.Text)

        xlapp = New Excel.Application
        xlapp.Caption = "Fee Head Wise Due"
        xlapp.Workbooks.Add()

        xlapp.Cells.Range("A1:C1").Merge()
        xlapp.Cells.Range("A1").Value = G__COMPANYNAME
        xlapp.Cells.Range("A1:C1").Font.Size = 14
        xlapp.Cells.Range("A1:C1").Font.Bold = True
        xlapp.Cells.Range("A1:C1").HorizontalAlignment = 3

        xlapp.Cells.Range("A2:C2").Merge()
        xlapp.Cells.Range("A2").Value = "Fee Head Wise Due " & strHeading
        xlapp.Cells.Range("A2:C2").Font.Size = 12
        xlapp.Cells.Range("A2:C2").Font.Bold = True
        xlapp.Cells.Range("A2:C2").HorizontalAlignment = 3

        xlapp.Cells.Range("A3:C3").Merge()
        xlapp.Cells.Range("A3").Value = "In Session: " & Trim(lblSessionDesc.Text)
        xlapp.Cells.Range("A3:C3").Font.Size = 12
        xlapp.Cells.Range("A3:C3").Font.Bold = True
        xlapp.Cells.Range("A3:C3").HorizontalAlignment = 3

        xlapp.Cells.Range("A4").Value = "Voucher"
        xlapp.Cells.Range("A4").ColumnWidth = 15
        xlapp.Cells.Range("B4").Value = "Fee Head"
        xlapp.Cells.Range("B4").ColumnWidth = 20
        xlapp.Cells.Range("C4").Value = "   Due Amount"
        xlapp.Cells.Range("C4").ColumnWidth = 17

        xlapp.Cells.Range("A4:C4").Font.Size = 12
        xlapp.Cells.Range("A4:C4").Font.Bold = True

        ' Ordered by V_Type, so a voucher name is written only at the first pair of each type.
        Cmd1 = New OleDbCommand("Select Distinct V_Type,FH_Code From P_FH_InVoucher Where SessionCode=? Order By V_Type,FH_Code", Con)
        Cmd1.Parameters.Add(New OleDb.OleDbParameter("@SessionCode", Val(cmbSessionCode.Text)))
        Dr1 = Cmd1.ExecuteReader()

        ' i is the next free row. Data starts at 5, under the three title rows and the header row.
        i = 5
        While Dr1.Read()
            SubTotal = 0
            ' The student query runs again for every pair, so GetBallanceAmount is called once per
            ' pair per student.
            Cmd = New OleDbCommand("Select P_Student.Registration_No,StudentName,CourseCode,Part_Seq_No,PartSection From P_Student,P_StudentInPart" & _
                    " Where Status='Continue' And P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=?" & strCond, Con)
            Cmd.Parameters.Add(New OleDb.OleDbParameter("@SessionCode", Val(cmbSessionCode.Text)))
            ' The course parameter is added only when strCond holds its '?'.
            If chkAll1.CheckState = CheckState.Unchecked Then Cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            Dr = Cmd.ExecuteReader()
            While Dr.Read()
                ' Only positive balances count toward the pair's total and the grand total.
                Amount = GetBallanceAmount(Dr.GetInt64(0), Dr.GetByte(3), 1, Byte.Parse(txtTillInstNo.Text), Dr1.GetByte(0), Dr1.GetString(1))
                If Amount > 0 Then
                    SubTotal = SubTotal + Amount
                    G_Tot = G_Tot + Amount
                End If
            End While
            ' i advances only when a row is filled. A voucher name written for a pair with nothing
            ' due stays on that row: it is kept if the next filled pair has the same type, or
            ' overwritten when a new type arrives.
            If VCode <> Dr1.GetByte(0) Then
                xlapp.Cells.Range("A" & Trim(i)).Value = Trim(GetVoucherTypeNameToCode(Dr1.GetByte(0)))
            End If
            If SubTotal > 0 Then
                xlapp.Cells.Range("B" & Trim(i)).Value = Trim(GetFH_DescToFH_Code(Dr1.GetString(1)))
                xlapp.Cells.Range("C" & Trim(i)).Value = FormatNum(SubTotal, 2)
                xlapp.Cells.Range("A" & Trim(i) & ":C" & Trim(i)).Font.Size = 10
                i = i + 1
            End If
            ' VCode is updated whether or not a row was written.
            VCode = Dr1.GetByte(0)
        End While

        ' The grand total is always written, even when it is 0.
        xlapp.Cells.Range("B" & Trim(i)).Value = "Grand Total:-"
        xlapp.Cells.Range("C" & Trim(i)).Value = FormatNum(G_Tot, 2)
        xlapp.Cells.Range("B" & Trim(i) & ":C" & Trim(i)).Font.Size = 12
        xlapp.Cells.Range("B" & Trim(i) & ":C" & Trim(i)).Font.Bold = True
        xlapp.Cells.Range("B" & Trim(i) & ":C" & Trim(i)).Font.Color = RGB(255, 0, 0)

        ' With no fee-head rows, i is still 5, so only the header row A4:C4 gets borders.
        xlapp.Cells.Range("A4:C" & Trim(i - 1)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous

        Cmd1 = Nothing
        Dr1 = Nothing
        Cmd = Nothing
        Dr = Nothing

        ' Excel is shown only after every row has been written.
        xlapp.Visible = True
        Con.Close()

    End Sub
    ''' <summary>
    ''' Cancel closes the form through the same path as Esc.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub
End Class
