' Builds a filtered list of students who use transport for one session and writes it to a new
' Excel workbook. The Load handler fills the session, course, transport-point and transport-ID
' pickers from the database, and picking a course fills its parts. On send, the selected tab
' decides which filters apply. The filters become extra SQL text with "?" placeholders plus
' matching positional parameters, and a readable criteria line goes on the sheet. On the
' due-amount tab, each student's balance decides whether the row is written.
Imports System.Data.OleDb

Public Class frmTransportationQuery
    ''' <summary>
    ''' Session chosen on the form, set at load from the current global session and updated when the
    ''' session picker changes. The query in cmdSend_Click reads cmbSessionCode.Text directly, not
    ''' this field.
    ''' </summary>
    Dim SessionCode As Byte

    ''' <summary>
    ''' Extra WHERE and ORDER BY text that cmdSend_Click rebuilds from empty on each send and
    ''' appends after the fixed join in the main query.
    ''' </summary>
    Dim strCond As String

    ''' <summary>
    ''' Opens one connection and fills four pickers in turn, setting each reader aside before the
    ''' next query. Location and transport ID get an "All" entry first and start on it, which
    ''' cmdSend_Click reads as "no filter on this column".
    ''' </summary>
    Private Sub frmTransportationQuery_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cn As New OleDbConnection
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader

        cn.ConnectionString = ConString
        cn.Open()

        Me.MdiParent = MDIParent1

        cmd = New OleDbCommand("Select SessionCode From P_Session", cn)
        dr = cmd.ExecuteReader
        While dr.Read
            ' Session codes are read as bytes, so every entry parses back with CByte in the
            ' session change handler.
            cmbSessionCode.Items.Add(Trim(CStr(dr.GetByte(0))))
        End While
        cmd = Nothing
        dr = Nothing
        cmd = New OleDbCommand("Select CourseCode From P_Course", cn)
        dr = cmd.ExecuteReader
        cmbCourseCode.Items.Clear()
        While dr.Read
            cmbCourseCode.Items.Add(Trim(dr.GetString(0)))
        End While
        cmd = Nothing
        dr = Nothing
        ' Only activated transport points are offered. Transport IDs below are taken from existing
        ' allowance rows instead, with Distinct so each appears once.
        cmd = New OleDbCommand("Select TransportPoint From P_TransportPoints Where Activated=1", cn)
        dr = cmd.ExecuteReader
        cmbLocation.Items.Add("All")
        While dr.Read
            cmbLocation.Items.Add(Trim(dr.GetString(0)))
        End While
        cmbLocation.Text = "All"
        cmd = Nothing
        dr = Nothing
        cmd = New OleDbCommand("Select Distinct Transport_ID From P_TransportAllowance", cn)
        dr = cmd.ExecuteReader
        cmbTransportID.Items.Add("All")
        While dr.Read
            cmbTransportID.Items.Add(Trim(dr.GetString(0)))
        End While
        cmbTransportID.Text = "All"
        cmd = Nothing
        dr = Nothing

        ' The picker starts on the current global session, and the field is set from the same
        ' global so both agree.
        cmbSessionCode.Text = Trim(G__CUR_SESSIONCODE)
        lblSessionDesc.Text = G__CUR_SESSIONDESC
        SessionCode = G__CUR_SESSIONCODE
        cn.Close()
    End Sub

    ''' <summary>
    ''' Escape closes the form, and Enter is turned into Tab so it moves focus to the next control
    ''' instead of being typed.
    ''' </summary>
    Private Sub frmTransportationQuery_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim NewKey As Short

        NewKey = Asc(e.KeyChar)          'Convert The KeyCode Value Into A KeyChar
        If NewKey = Keys.Escape Then    'Escape Key Pressed
            ExitPoint()
        ElseIf NewKey = Keys.Enter Then 'Enter Key Pressed
            SendKeys.Send("{TAB}")
        End If

        e.KeyChar = Chr(NewKey)

        ' A key value of zero marks the keystroke as handled, so it is not passed on to the
        ' control.
        If NewKey = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Both the description label and the field follow the picker. The text always came from a byte
    ''' column at load, so CByte accepts it.
    ''' </summary>
    Private Sub cmbSessionCode_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSessionCode.SelectedValueChanged
        lblSessionDesc.Text = GetSessionDesciption(CByte(cmbSessionCode.Text))
        SessionCode = CByte(cmbSessionCode.Text)
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    ''' <summary>
    ''' The typed character goes through GetDigit with the box's current text in unsigned-integer
    ''' mode. Whatever value comes back in NewKey is written back to the event, and a zero drops the
    ''' keystroke. The other three numeric boxes use the same pattern.
    ''' </summary>
    Private Sub txtRegNoFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegNoFrom.KeyPress
        Dim NewKey As Short

        NewKey = Asc(e.KeyChar)          'Convert The KeyCode Value Into A KeyChar
        GetDigit(Me.txtRegNoFrom.Text, NewKey, Mode.Unsignedint)

        e.KeyChar = Chr(NewKey)

        If NewKey = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtRegNoTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegNoTo.KeyPress
        Dim NewKey As Short

        NewKey = Asc(e.KeyChar)          'Convert The KeyCode Value Into A KeyChar
        GetDigit(Me.txtRegNoTo.Text, NewKey, Mode.Unsignedint)

        e.KeyChar = Chr(NewKey)

        If NewKey = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Checking "all" greys out both registration bounds. cmdSend_Click then skips the range check,
    ''' the range SQL and the two range parameters.
    ''' </summary>
    Private Sub chkAll1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll1.CheckedChanged
        If chkAll1.CheckState = CheckState.Checked Then
            txtRegNoFrom.Enabled = False
            txtRegNoTo.Enabled = False
        Else
            txtRegNoFrom.Enabled = True
            txtRegNoTo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs only for a non-blank course. It shows the course description and reloads the part list
    ''' with "All" first and selected, so a new course never keeps parts from the previous one.
    ''' </summary>
    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim cn As New OleDbConnection
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader

        cn.ConnectionString = ConString
        cn.Open()
        If Trim(cmbCourseCode.Text) <> "" Then
            txtCourseDescription.Text = GetCourseDescToCourseCode(cmbCourseCode.Text)
            cmd = New OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", cn)
            ' The course code is passed as a parameter instead of being joined into the SQL text.
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            dr = cmd.ExecuteReader
            cmbPart.Items.Clear()
            cmbPart.Items.Add("All")
            While dr.Read
                cmbPart.Items.Add(Trim(dr.GetString(0)))
            End While
            cmbPart.Text = "All"
        End If
        cn.Close()
    End Sub

    Private Sub txtInstFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInstFrom.KeyPress
        Dim NewKey As Short

        NewKey = Asc(e.KeyChar)          'Convert The KeyCode Value Into A KeyChar
        GetDigit(Me.txtInstFrom.Text, NewKey, Mode.Unsignedint)

        e.KeyChar = Chr(NewKey)

        If NewKey = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtInstTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInstTo.KeyPress
        Dim NewKey As Short

        NewKey = Asc(e.KeyChar)          'Convert The KeyCode Value Into A KeyChar
        GetDigit(Me.txtInstTo.Text, NewKey, Mode.Unsignedint)

        e.KeyChar = Chr(NewKey)

        If NewKey = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' A new Excel instance starts before validation, so each early exit below calls Quit to close
    ''' it. On success the instance is left open and made visible for the user.
    ''' </summary>
    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        Dim excelApp As New Excel.Application

        Dim cn As New OleDbConnection
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader

        Dim Condition As String
        Dim isEligible As Boolean
        Dim Bal As Double
        Dim InstByte As Byte

        cn.ConnectionString = ConString
        cn.Open()

        Condition = ""

        ' Tabs are identified by their control Name, so renaming a tab page silently drops its
        ' criteria. The registration and due-amount tabs are validated before the sheet is built.
        If Trim(TabControl1.SelectedTab.Name) = "TabPage1" Then
            If chkAll1.CheckState = CheckState.Unchecked And (Trim(txtRegNoFrom.Text) = "" Or Trim(txtRegNoTo.Text) = "") Then
                MsgBox("Must spesify the range of registration no or check all students.", MsgBoxStyle.Critical)
                excelApp.Quit()
                cn.Close()
                Exit Sub
            End If
        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage4" Then
            ' Or evaluates both TryParse calls, so both boxes are checked. InstByte is only
            ' scratch space, and the values are parsed again per row later.
            If Not Byte.TryParse(Trim(txtInstFrom.Text), InstByte) Or Not Byte.TryParse(Trim(txtInstTo.Text), InstByte) Then
                MsgBox("Must specify the installment range as whole numbers from 0 to 255.", MsgBoxStyle.Critical)
                excelApp.Quit()
                cn.Close()
                Exit Sub
            End If
        End If

        excelApp.Caption = "List of Students Availing Transport"
        excelApp.Workbooks.Add()

        ' Row 1 holds the merged, centred title with the session description. Row 2 is filled with
        ' the criteria sentence once the filters are known. Row 3 holds the column headings.
        excelApp.Cells.Range("A1:Q1").Merge()
        excelApp.Cells.Range("A1").Value = "List of Students Availing Transport (In Session: " + Trim(lblSessionDesc.Text) + ")"
        excelApp.Cells.Range("A1:Q1").Font.Size = 16
        excelApp.Cells.Range("A1:Q1").Font.Bold = True
        excelApp.Cells.Range("A1:Q1").HorizontalAlignment = 3
        excelApp.Cells.Range("A2:Q2").Merge()
        excelApp.Cells.Range("A2").Value = "Criteria :"
        excelApp.Cells.Range("A2:Q2").Font.Size = 12
        excelApp.Cells.Range("A2:Q2").Font.Bold = False
        excelApp.Cells.Range("A2:Q2").HorizontalAlignment = 3

        excelApp.Cells.Range("A3").Value = "Course"
        excelApp.Cells.Range("A3").ColumnWidth = 8

        excelApp.Cells.Range("B3").Value = "Part"
        excelApp.Cells.Range("B3").ColumnWidth = 8

        excelApp.Cells.Range("C3").Value = "Section"
        excelApp.Cells.Range("C3").ColumnWidth = 7

        excelApp.Cells.Range("D3").Value = "Registration No"
        excelApp.Cells.Range("D3").ColumnWidth = 14

        excelApp.Cells.Range("E3").Value = "Enrollment No"
        excelApp.Cells.Range("E3").ColumnWidth = 13

        excelApp.Cells.Range("F3").Value = "Student's Name"
        excelApp.Cells.Range("F3").ColumnWidth = 25

        excelApp.Cells.Range("G3").Value = "Father's Name"
        excelApp.Cells.Range("G3").ColumnWidth = 25

        excelApp.Cells.Range("H3").Value = "Address"
        excelApp.Cells.Range("H3").ColumnWidth = 20

        excelApp.Cells.Range("I3").Value = "Location"
        excelApp.Cells.Range("I3").ColumnWidth = 15

        excelApp.Cells.Range("J3").Value = "City"
        excelApp.Cells.Range("J3").ColumnWidth = 15

        excelApp.Cells.Range("K3").Value = "State"
        excelApp.Cells.Range("K3").ColumnWidth = 15

        excelApp.Cells.Range("L3").Value = "PIN"
        excelApp.Cells.Range("L3").ColumnWidth = 8

        excelApp.Cells.Range("M3").Value = "Contact No1"
        excelApp.Cells.Range("M3").ColumnWidth = 12

        excelApp.Cells.Range("N3").Value = "Contact No2"
        excelApp.Cells.Range("N3").ColumnWidth = 12

        excelApp.Cells.Range("O3").Value = "E_Mail"
        excelApp.Cells.Range("O3").ColumnWidth = 15

        excelApp.Cells.Range("P3").Value = "Transport Point"
        excelApp.Cells.Range("P3").ColumnWidth = 15

        excelApp.Cells.Range("Q3").Value = "Transport-ID"
        excelApp.Cells.Range("Q3").ColumnWidth = 15

        ' Only the due-amount tab adds column R, which later gets each student's formatted
        ' balance.
        If Trim(TabControl1.SelectedTab.Name) = "TabPage4" Then
            excelApp.Cells.Range("R3").Value = "Due Amount"
            excelApp.Cells.Range("R3").ColumnWidth = 10
        End If

        excelApp.Cells.Range("A3:R3").Font.Bold = True

        strCond = ""
        ' The sentence starts as "Who are", and each filter joins on with " and" after the first.
        ' For example, location X and transport ID T give "Who are coming from X and using
        ' transport-ID T".
        Condition = "Who are"
        If Trim(cmbLocation.Text) <> "All" Then
            ' OLE DB parameters match "?" by position, not name. The order placeholders are added
            ' here (location, transport ID, then range or course and section) must match the order
            ' of Parameters.Add calls below.
            strCond = strCond + " And TransportPoint=? "
            Condition = Condition + " coming from " + Trim(cmbLocation.Text)
        End If
        If Trim(cmbTransportID.Text) <> "All" Then
            strCond = strCond + " And Transport_ID=? "
            If Trim(Condition) <> "Who are" Then
                Condition = Condition + " and"
            End If
            Condition = Condition + " using transport-ID " + Trim(cmbTransportID.Text)
        End If

        If Trim(TabControl1.SelectedTab.Name) = "TabPage1" Then
            If chkAll1.CheckState = CheckState.Checked Then
                strCond = strCond + " Order By P_Student.Registration_No"
            Else
                ' Registration numbers are bounded on both ends, inclusive, and sorted ascending.
                ' Both bounds are non-blank here because of the check at the top.
                strCond = strCond + " And P_Student.Registration_No >=?" + " And P_Student.Registration_No<=?" + " Order By P_Student.Registration_No"
                If Trim(Condition) <> "Who are" Then
                    Condition = Condition + " and"
                End If
                Condition = Condition + " registration number between " + Trim(txtRegNoFrom.Text) + " to " + Trim(txtRegNoTo.Text)
            End If
        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage2" Then
            strCond = strCond + " And CourseCode=? "
            Condition = Condition + " enrolled in Course " + Trim(cmbCourseCode.Text)
            If Trim(cmbPart.Text) <> "All" Then
                ' The part sequence number comes from GetPartSeqNo and is put straight into the
                ' SQL text, so no parameter is added for it below.
                strCond = strCond + " And Part_Seq_No=" + CStr(GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text)) + ""
                Condition = Condition + " part " + Trim(cmbPart.Text)
            End If
            If Trim(txtSection.Text) <> "" Then
                ' The section is compared in upper case on both sides, so the typed case does not
                ' matter.
                strCond = strCond + " And Upper(PartSection)=? "
                Condition = Condition + " section " + Trim(UCase(txtSection.Text))
            End If
            strCond = strCond + " Order By CourseCode,Part_Seq_No "
        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage4" Then
        End If

        ' If no filter added any words, the criteria line is left blank instead of showing a bare
        ' "Who are".
        If Trim(Condition) = "Who are" Then
            Condition = ""
        End If
        excelApp.Cells.Range("A2").Value = Condition

        ' Joins student, student-in-part and transport-allowance rows on registration number. Part
        ' and allowance must share a session, and that session equals the picked session code,
        ' whose text is joined into the SQL. The select order fixes the reader ordinals used
        ' below: 0 registration number, 12 course, 13 part sequence number, 15 section, 16
        ' transport point, 17 transport ID.
        cmd = New OleDbCommand("Select P_Student.Registration_No,Enrollment_No,StudentName,FatherName,Address,Location,City,State,PIN,Contact_No1,Contact_No2,Email,CourseCode,Part_Seq_No,P_StudentInPart.SessionCode,PartSection,TransportPoint,Transport_ID From P_Student,P_StudentInPart,P_TransportAllowance Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_Student.Registration_No=P_TransportAllowance.Registration_No And P_TransportAllowance.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=P_TransportAllowance.SessionCode And P_TransportAllowance.SessionCode=" + cmbSessionCode.Text + strCond, cn)

        If Trim(cmbLocation.Text) <> "All" Then
            cmd.Parameters.Add(New OleDbParameter("@TransportPoint", Trim(cmbLocation.Text)))
        End If
        If Trim(cmbTransportID.Text) <> "All" Then
            cmd.Parameters.Add(New OleDbParameter("@Transport_ID", Trim(cmbTransportID.Text)))
        End If

        If Trim(TabControl1.SelectedTab.Name) = "TabPage1" Then
            If chkAll1.CheckState <> CheckState.Checked Then
                ' The bounds are converted with CLng to match the 64-bit registration number read
                ' with GetInt64.
                cmd.Parameters.Add(New OleDbParameter("@RegNoFrom", CLng(Trim(txtRegNoFrom.Text))))
                cmd.Parameters.Add(New OleDbParameter("@RegNoTo", CLng(Trim(txtRegNoTo.Text))))
            End If
        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage2" Then
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            If Trim(txtSection.Text) <> "" Then
                cmd.Parameters.Add(New OleDbParameter("@PartSection", Trim(UCase(txtSection.Text))))
            End If
        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage4" Then
        End If

        dr = cmd.ExecuteReader

        Dim i As Long
        ' Data starts at row 4, under the title, criteria and heading rows. i always points at the
        ' next empty row.
        i = 4
        ' Stays true on every tab except the due-amount tab, where each row sets it again from its
        ' balance.
        isEligible = True
        While dr.Read
            If Trim(TabControl1.SelectedTab.Name) = "TabPage4" Then
                ' On TabPage4 a row is written only when its balance over the installment range is
                ' above zero. Both installment boxes hold whole numbers from 0 to 255, which the
                ' check at the top enforces for CByte.
                Bal = GetBallanceAmount(dr.GetInt64(0), dr.GetByte(13), CByte(txtInstFrom.Text), CByte(txtInstTo.Text), G__TRANSPORT_V_TYPE, G__TRANSPORT_FEE_HEAD, 0)
                ' A zero or negative balance skips the row, and i does not advance, so no gap is
                ' left.
                If Bal > 0 Then
                    isEligible = True
                Else
                    isEligible = False
                End If
            End If
            If isEligible Then
                excelApp.Cells.Range("A" + Trim(CStr(i))).Value = Trim(dr.GetString(12))
                ' The part name is looked up from the course code and part sequence number,
                ' because the query returns only the number.
                excelApp.Cells.Range("B" + Trim(CStr(i))).Value = Trim(GetPart(dr.GetString(12), dr.GetByte(13)))
                excelApp.Cells.Range("C" + Trim(CStr(i))).Value = Trim(dr.GetString(15))
                excelApp.Cells.Range("D" + Trim(CStr(i))).Value = dr.GetInt64(0)
                excelApp.Cells.Range("E" + Trim(CStr(i))).Value = Trim(dr.GetString(1))
                excelApp.Cells.Range("F" + Trim(CStr(i))).Value = Trim(dr.GetString(2))
                excelApp.Cells.Range("G" + Trim(CStr(i))).Value = Trim(dr.GetString(3))
                excelApp.Cells.Range("H" + Trim(CStr(i))).Value = Trim(dr.GetString(4))
                excelApp.Cells.Range("I" + Trim(CStr(i))).Value = Trim(dr.GetString(5))
                excelApp.Cells.Range("J" + Trim(CStr(i))).Value = Trim(dr.GetString(6))
                excelApp.Cells.Range("K" + Trim(CStr(i))).Value = Trim(dr.GetString(7))
                excelApp.Cells.Range("L" + Trim(CStr(i))).Value = Trim(dr.GetString(8))
                excelApp.Cells.Range("M" + Trim(CStr(i))).Value = Trim(dr.GetString(9))
                excelApp.Cells.Range("N" + Trim(CStr(i))).Value = Trim(dr.GetString(10))
                excelApp.Cells.Range("O" + Trim(CStr(i))).Value = Trim(dr.GetString(11))
                excelApp.Cells.Range("P" + Trim(CStr(i))).Value = Trim(dr.GetString(16))
                excelApp.Cells.Range("Q" + Trim(CStr(i))).Value = Trim(dr.GetString(17))
                If Trim(TabControl1.SelectedTab.Name) = "TabPage4" Then
                    excelApp.Cells.Range("R" + Trim(CStr(i))).Value = FormatNum(Bal, 2)
                End If
                i = i + 1
            End If

        End While

        If Trim(TabControl1.SelectedTab.Name) = "TabPage4" Then
            ' Borders and font size cover the heading row through the last written row, i - 1.
            ' With no rows written, i is still 4, so only the heading row gets them.
            excelApp.Cells.Range("A3:R" + Trim(CStr(i - 1))).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            excelApp.Cells.Range("A3:R" + Trim(CStr(i - 1))).Font.Size = 10
        Else
            excelApp.Cells.Range("A3:Q" + Trim(CStr(i - 1))).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            excelApp.Cells.Range("A3:Q" + Trim(CStr(i - 1))).Font.Size = 10
        End If

        ' The total goes in column F just below the table. For example, 10 written rows leave i at
        ' 14, so F14 shows "Total Students : 10".
        excelApp.Cells.Range("F" + Trim(CStr(i))).Value = "Total Students : " + Trim(CStr(i - 4))
        excelApp.Cells.Range("F" + Trim(CStr(i))).Font.Bold = True
        excelApp.Cells.Range("F" + Trim(CStr(i))).Font.Size = 10

        cmd = Nothing
        dr = Nothing

        ' The workbook is only shown after it is complete, and the user keeps the open Excel
        ' window.
        excelApp.Visible = True
        cn.Close()
    End Sub

End Class
