' Builds three Excel reports for a chosen session from the OleDb database: a fee structure per
' course, part, installment and voucher type; a concession list per student; and subject-wise
' charges. Load fills the session list and the three course lists, and choosing a course on any
' tab refills that tab's part list with "All" followed by the course's parts. cmdSend chooses the
' report by the name of the selected tab and wraps it in the wait window calls. Each report opens
' its own connection, writes title rows 1–3 and a header in row 4, writes data from row 5 down and
' then makes Excel visible. The form-level strCond carries the course and part filter into the
' report's installment queries.
Imports System.Data.OleDb

Public Class frmFeeStructure
    ''' <summary>
    ''' Set from the session combo text whenever its selection changes. As a Byte it holds 0–255,
    ''' and the text is converted implicitly when assigned. The report methods read
    ''' cmbSessionCode.Text directly rather than this field.
    ''' </summary>
    Dim SessionCode As Byte
    ''' <summary>
    ''' SQL fragment rebuilt by FeeStructure and FeeSettingOnSubject before their P_Installment
    ''' queries. It is empty, " And CourseCode=?", or that clause plus a literal Part_Seq_No test.
    ''' The single '?' lines up with the one parameter those methods add when the all-courses box is
    ''' unchecked.
    ''' </summary>
    Dim strCond As String
    ''' <summary>
    ''' Fills the session combo and the three tab course combos from the lookup tables, then selects
    ''' the current session from the globals. All of this runs on one connection that is closed
    ''' before the enrollment type default is set.
    ''' </summary>
    Private Sub frmFeeStructure_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cmd1 As OleDbCommand
        Dim rst As OleDbDataReader
        ' Declared as Object, so calls such as Open and Close on it are late-bound. OleDbCommand
        ' still receives it as its connection.
        Dim Cn As Object
        Cn = New OleDbConnection
        Cn.ConnectionString = ConString
        Cn.Open()
        ' Makes the form a child window of the main MDI form before it is shown.
        Me.MdiParent = MDIParent1
        '-----------------------------------------
        cmd1 = New OleDbCommand("Select SessionCode From P_Session", Cn)
        rst = cmd1.ExecuteReader
        Do While rst.Read
            ' SessionCode is read as a byte, and Trim turns it into the string that is shown in
            ' the list.
            cmbSessionCode.Items.Add(Trim(rst.GetByte(0)))
        Loop
        cmd1 = Nothing : rst = Nothing
        '---------------------------------------------
        cmd1 = New OleDbCommand("Select CourseCode From P_Course", Cn)
        rst = cmd1.ExecuteReader
        ' All three course lists are cleared and then filled in one pass over the same reader, so
        ' every tab offers the same courses in the same order.
        cmbCourseCode.Items.Clear()
        cmbCourseCode1.Items.Clear()
        cmbCourseCode3.Items.Clear()
        Do While rst.Read
            cmbCourseCode.Items.Add(Trim(rst.GetString(0)))
            cmbCourseCode1.Items.Add(Trim(rst.GetString(0)))
            cmbCourseCode3.Items.Add(Trim(rst.GetString(0)))
        Loop
        cmd1 = Nothing : rst = Nothing
        '-----------------------------------
        cmbSessionCode.Text = Trim(G__CUR_SESSIONCODE)
        lblSessionDesc.Text = G__CUR_SESSIONDESC
        Cn.Close()
        ' This text is passed as the enrollment type to every amount lookup in FeeStructure and
        ' FeeSettingOnSubject.
        cmbEnrollmentType.Text = "Regular"
    End Sub
    ''' <summary>
    ''' Escape closes the form and Enter is turned into a Tab keystroke, which moves focus to the
    ''' next control. Keys.Escape and Keys.Enter have the same numeric values as the ASCII codes 27
    ''' and 13, so comparing them with Asc works.
    ''' </summary>
    Private Sub frmFeeStructure_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAsci As Short = CShort(Asc(e.KeyChar))
        If KeyAsci = Keys.Escape Then
            ExitPoint()
        ElseIf KeyAsci = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        ' KeyAsci is not changed above, so the character passes through as typed. The event is
        ' marked handled only for a zero character.
        e.KeyChar = Chr(KeyAsci)
        If KeyAsci = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the description label for the selected code and keeps the code in the SessionCode
    ''' field.
    ''' </summary>
    Private Sub cmbSessionCode_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSessionCode.SelectedValueChanged
        lblSessionDesc.Text = GetSessionDesciption(cmbSessionCode.Text)
        SessionCode = cmbSessionCode.Text
    End Sub

    ''' <summary>
    ''' Shared exit path for the Escape key and the Exit button.
    ''' </summary>
    Private Sub ExitPoint()
        Me.Close()
    End Sub

    ''' <summary>
    ''' When "all courses" is checked on the first tab, its course and part pickers are disabled.
    ''' FeeStructure then builds no CourseCode filter and adds no parameter.
    ''' </summary>
    Private Sub chkAll1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll1.CheckedChanged
        If chkAll1.CheckState = CheckState.Checked Then
            cmbCourseCode.Enabled = False : cmbPart.Enabled = False
        Else
            cmbCourseCode.Enabled = True : cmbPart.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for the concession tab. With chkAll2 checked, ConsessionList accepts every
    ''' student's row whatever course is selected.
    ''' </summary>
    Private Sub chkAll2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll2.CheckedChanged
        If chkAll2.CheckState = CheckState.Checked Then
            cmbCourseCode1.Enabled = False : cmbPart1.Enabled = False
        Else
            cmbCourseCode1.Enabled = True : cmbPart1.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Same toggle for the subject charges tab, which FeeSettingOnSubject reads.
    ''' </summary>
    Private Sub chkAll3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll3.CheckedChanged
        If chkAll3.CheckState = CheckState.Checked Then
            cmbCourseCode3.Enabled = False : cmbPart3.Enabled = False
        Else
            cmbCourseCode3.Enabled = True : cmbPart3.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Shows the course description and rebuilds cmbPart with "All" first, then the course's parts,
    ''' and leaves "All" selected so the report applies no part filter by default. An empty course
    ''' text skips the lookup, but the connection is still opened and closed.
    ''' </summary>
    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim Cn As Object
        Cn = New OleDbConnection
        Cn.ConnectionString = ConString
        Cn.Open()
        If Trim(cmbCourseCode.Text) <> "" Then
            txtCourseDescription.Text = GetCourseDescToCourseCode(cmbCourseCode.Text)
            ' OleDb binds '?' placeholders by position, so the parameter name is only a label. The
            ' one parameter fills the one placeholder.
            Dim cmd As New OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", Cn)
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            Dim rst As OleDbDataReader
            rst = cmd.ExecuteReader
            cmbPart.Items.Clear()
            cmbPart.Items.Add("All")
            Do While rst.Read
                cmbPart.Items.Add(Trim(rst.GetString(0)))
            Loop
            cmbPart.Text = "All"
        End If
        Cn.Close()
    End Sub

    ''' <summary>
    ''' Same as the first tab's handler, for the concession tab's course and part pickers.
    ''' </summary>
    Private Sub cmbCourseCode1_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCourseCode1.SelectedValueChanged
        Dim Cn As Object
        Cn = New OleDbConnection
        Cn.ConnectionString = ConString
        Cn.Open()
        If Trim(cmbCourseCode1.Text) <> "" Then
            txtCourseDescription1.Text = GetCourseDescToCourseCode(cmbCourseCode1.Text)
            Dim cmd As New OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", Cn)
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode1.Text)))
            Dim rst As OleDbDataReader
            rst = cmd.ExecuteReader
            cmbPart1.Items.Clear()
            cmbPart1.Items.Add("All")
            Do While rst.Read
                cmbPart1.Items.Add(Trim(rst.GetString(0)))
            Loop
            cmbPart1.Text = "All"
        End If
        Cn.Close()
    End Sub

    ''' <summary>
    ''' Same as the first tab's handler, for the subject charges tab's pickers.
    ''' </summary>
    Private Sub cmbCourseCode3_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCourseCode3.SelectedValueChanged
        Dim Cn As Object
        Cn = New OleDbConnection
        Cn.ConnectionString = ConString
        Cn.Open()
        If Trim(cmbCourseCode3.Text) <> "" Then
            txtCourseDescription3.Text = GetCourseDescToCourseCode(cmbCourseCode3.Text)
            Dim cmd As New OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", Cn)
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode3.Text)))
            Dim rst As OleDbDataReader
            rst = cmd.ExecuteReader
            cmbPart3.Items.Clear()
            cmbPart3.Items.Add("All")
            Do While rst.Read
                cmbPart3.Items.Add(Trim(rst.GetString(0)))
            Loop
            cmbPart3.Text = "All"
        End If
        Cn.Close()
    End Sub
    ''' <summary>
    ''' Picks the report from the selected tab's Name: TabPage1 gives the fee structure, TabPage2
    ''' the concession list, and TabPage3 the subject charges. Any other tab name does nothing.
    ''' </summary>
    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        If Trim(TabControl1.SelectedTab.Name) = "TabPage1" Then
            ShowWaitWindow() : FeeStructure() : HideWaitWindow()
        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage2" Then
            ShowWaitWindow() : ConsessionList() : HideWaitWindow()
        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage3" Then
            ShowWaitWindow() : FeeSettingOnSubject() : HideWaitWindow()
        End If
    End Sub
    ''' <summary>
    ''' Writes the fee structure workbook. It loads the active categories, checks the course choice,
    ''' and writes titles and a header with a male and a female column per category. It then finds
    ''' the latest session up to the chosen one that has installments and walks its distinct
    ''' installment rows. For each row it prints the course, part, installment and voucher labels
    ''' only when they change, then one row per fee head of that voucher type with amounts per
    ''' category and gender. Control breaks print receipt, installment and total fee rows as the key
    ''' changes.
    ''' </summary>
    Private Sub FeeStructure()
        Dim xlApp As New Excel.Application
        ' j ends as the number of active categories, and i walks 0 to j-1 in every category loop.
        Dim i, j As Byte
        Dim Cn As Object
        Dim cmd1, cmd As OleDbCommand
        Dim rst1, rst As OleDbDataReader
        Dim FTotal As Double
        ' Tmp, Part, Inst and VType hold the previous installment row's course, part, installment
        ' and voucher type. Their starting "" and 0 mean there is no previous row, which stops
        ' break totals from printing before the first group.
        Dim Tmp As String, Part, Inst, VType As Byte
        ' TmpVar3 is the next worksheet row to write. It starts at 5, just below the header row.
        ' S_Session first holds the installment session and is later reused for the fee receipt
        ' session.
        Dim TmpVar3 As Long, S_Session As Byte
        ' Each array has 51 slots; index i is the i-th active category. The mi/fi pair is printed
        ' as the receipt total, mr/fr as the installment total and m/fp as the part's total fee.
        Dim miTotal(50), fiTotal(50), mrTotal(50), frTotal(50), mTotal(50), fpTotal(50) As Double
        ' Category names in SeqNo order. Index i maps to columns Chr(71+2i) for male and
        ' Chr(72+2i) for female, so index 0 uses columns G and H.
        Dim strCategory(50) As String
        Cn = New OleDbConnection
        Cn.ConnectionString = ConString
        Cn.Open()
        VType = 0 : Part = 0 : Inst = 0 : Tmp = "" : j = 0
        ' Only active categories are read, and their SeqNo order fixes the left-to-right column
        ' order used by every later loop.
        cmd1 = New OleDbCommand("Select SeqNo,CategoryName From P_Category Where Active='Y' Order By SeqNo", Cn)
        rst1 = cmd1.ExecuteReader
        Do While rst1.Read
            ' The arrays hold indices 0–50, so up to 51 active categories fit.
            strCategory(j) = rst1.GetString(1)
            j = j + 1
        Loop
        cmd1 = Nothing : rst1 = Nothing
        ' The check runs after the category read. On failure the connection is closed, the Excel
        ' instance created at declaration is quit, and control jumps to SKIP at the end of the
        ' method.
        If chkAll1.CheckState = CheckState.Unchecked AndAlso Trim(cmbCourseCode.Text) = "" Then
            MsgBox("Must select course code or check all courses.", MsgBoxStyle.Critical) : Cn.Close() : xlApp.Quit() : GoTo SKIP
        End If
        '-----------------------------------------------------------------------
        xlApp.Caption = "Fee Structure"
        ' Adds a new workbook. The Cells calls that follow write to its active sheet.
        xlApp.Workbooks.Add()
        xlApp.Cells.Range("A1:G1").Merge()
        xlApp.Cells.Range("A1").value = G__COMPANYNAME
        xlApp.Cells.Range("A1:G1").Font.Size = 18
        xlApp.Cells.Range("A1:G1").Font.Bold = True
        xlApp.Cells.Range("A1:G1").HorizontalAlignment = 3

        xlApp.Cells.Range("A2:G2").Merge()
        xlApp.Cells.Range("A2").value = "Fee Structure"
        xlApp.Cells.Range("A2:G2").Font.Size = 16
        xlApp.Cells.Range("A2:G2").Font.Bold = True
        xlApp.Cells.Range("A2:G2").HorizontalAlignment = 3

        xlApp.Cells.Range("A3:G3").Merge()
        xlApp.Cells.Range("A3").value = "In Session: " & Trim(Me.lblSessionDesc.Text)
        xlApp.Cells.Range("A3:G3").Font.Size = 16
        xlApp.Cells.Range("A3:G3").Font.Bold = True
        xlApp.Cells.Range("A3:G3").HorizontalAlignment = 3

        xlApp.Cells.Range("A4").value = "Course"
        xlApp.Cells.Range("A4").ColumnWidth = 20
        xlApp.Cells.Range("B4").value = "Part"
        ' ColumnWidth applies to the whole column, so setting it through B3 widens column B for
        ' the header as well.
        xlApp.Cells.Range("B3").ColumnWidth = 8
        xlApp.Cells.Range("C4").value = "Installment"
        xlApp.Cells.Range("C4").ColumnWidth = 13
        xlApp.Cells.Range("D4").value = "Inst. Date"
        xlApp.Cells.Range("D4").ColumnWidth = 10
        xlApp.Cells.Range("E4").value = "Voucher"
        xlApp.Cells.Range("E4").ColumnWidth = 15
        xlApp.Cells.Range("F4").value = "Fee Head"
        xlApp.Cells.Range("F4").ColumnWidth = 20

        ' X starts at 71, which is the character code of "G", the first column after the fixed A–F
        ' columns. Each category takes two single-letter columns. For example, 3 categories fill
        ' G–L and X ends at 77, so Chr(X-1) is "L". Ten categories reach column Z.
        Dim X As Byte : X = 71
        i = 0
        Do While i <= j - 1
            xlApp.Cells.Range(Trim(Chr(X)) & "4").value = Trim(strCategory(i)) & "(M)"
            xlApp.Cells.Range(Trim(Chr(X)) & "4").ColumnWidth = 15
            X = X + 1
            xlApp.Cells.Range(Trim(Chr(X)) & "4").value = Trim(strCategory(i)) & "(F)"
            xlApp.Cells.Range(Trim(Chr(X)) & "4").ColumnWidth = 15
            i = i + 1 : X = X + 1
        Loop
        ' Bolds the header row from A4 to the last category column.
        xlApp.Cells.Range("A4:" & Trim(Chr(X - 1)) & "4").Font.Size = 12
        xlApp.Cells.Range("A4:" & Trim(Chr(X - 1)) & "4").Font.Bold = True


        ' The filter is built from the first tab's controls. The part test is added only when a
        ' specific part is chosen, using the sequence number returned by GetPartSeqNo.
        strCond = ""
        If chkAll1.CheckState = CheckState.Unchecked Then
            strCond = strCond & " And CourseCode=?"
            If Trim(cmbPart.Text) <> "All" Then
                strCond = strCond & " And Part_Seq_No=" & GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text) & ""
            End If
        End If

        ' Max(SessionCode) with SessionCode <= chosen picks the most recent session up to the
        ' chosen one that has installment rows, so an earlier setup is reused. For example,
        ' choosing session 5 when rows exist for 2 and 4 gives 4. With no matching rows Max is
        ' NULL, the Byte assignment below throws, and the Catch runs.
        cmd1 = New OleDbCommand("Select Max(SessionCode) From P_Installment Where SessionCode<=" & Me.cmbSessionCode.Text & " " & strCond, Cn)
        If chkAll1.CheckState = CheckState.Unchecked Then
            ' The parameter is added only when strCond contains its '?'. Adding it in other cases
            ' would leave an unused parameter.
            cmd1.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        End If
        Try
            S_Session = cmd1.ExecuteScalar()
        Catch ex As Exception
            MsgBox("Installment Have Been Not Set For The Session. First Set It From Menu Fee Setting->Installment Setting.", MsgBoxStyle.Information)
            ' DisplayAlerts is set to False so that Quit closes Excel without asking to save the
            ' new workbook. The form is closed as well.
            Cn.Close() : xlApp.DisplayAlerts = False : xlApp.Quit() : Me.Close()
            Exit Sub
        End Try
        cmd1 = Nothing

        ' The ordering by course, part, installment and voucher type is what the control-break
        ' logic below relies on. Each change of a leading key also counts as a change of every key
        ' after it.
        cmd1 = New OleDbCommand("Select Distinct CourseCode,Part_Seq_No,V_Type,Installment_No,InstallmentDate From P_Installment Where SessionCode =" & S_Session & " " & strCond & " Order By CourseCode,Part_Seq_No,Installment_No,V_Type", Cn)
        If chkAll1.CheckState = CheckState.Unchecked Then
            cmd1.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        End If
        rst1 = cmd1.ExecuteReader
        TmpVar3 = 5
        Do While rst1.Read
            ' A receipt total is printed when any of the four keys differ from the previous row.
            ' VType <> 0 means a previous row exists, so a voucher type code of 0 would suppress
            ' this break.
            If VType <> 0 Then
                If Trim(Tmp) <> Trim(rst1.GetString(0)) Or Part <> rst1.GetByte(1) Or Inst <> rst1.GetByte(3) Or VType <> rst1.GetByte(2) Then
                    xlApp.Cells.Range("F" & Trim(TmpVar3)).value = "Receipt Total:-"
                    i = 0 : X = 71
                    Do While i <= j - 1
                        ' Writes each category's male and female receipt sums and resets them to 0
                        ' for the next voucher group.
                        xlApp.Cells.Range(Trim(Chr(X)) & Trim(TmpVar3)).value = FormatNum(miTotal(i), 2) : miTotal(i) = 0
                        X = X + 1
                        xlApp.Cells.Range(Trim(Chr(X)) & Trim(TmpVar3)).value = FormatNum(fiTotal(i), 2) : fiTotal(i) = 0
                        X = X + 1 : i = i + 1
                    Loop
                    ' 70 + j*2 is the character code of the last category column. For example, j =
                    ' 3 gives 76, which is "L".
                    xlApp.Cells.Range("F" & Trim(TmpVar3) & ":" & Trim(Chr(70 + j * 2)) & Trim(TmpVar3)).Font.Size = 10
                    xlApp.Cells.Range("F" & Trim(TmpVar3) & ":" & Trim(Chr(70 + j * 2)) & Trim(TmpVar3)).Font.Bold = True
                    TmpVar3 = TmpVar3 + 1
                End If
            End If
            ' An installment total prints after the receipt total when the course, part or
            ' installment changes, and is coloured blue. For example, going from (course A, part
            ' 1, inst 1, voucher 2) to (course A, part 1, inst 2, voucher 1) prints a receipt
            ' total and an installment total but no part total.
            If Inst <> 0 Then
                If Trim(Tmp) <> Trim(rst1.GetString(0)) Or Part <> rst1.GetByte(1) Or Inst <> rst1.GetByte(3) Then
                    xlApp.Cells.Range("F" & Trim(TmpVar3)).value = "Installment Total:-"
                    i = 0 : X = 71
                    Do While i <= j - 1
                        xlApp.Cells.Range(Trim(Chr(X)) & Trim(TmpVar3)).value = FormatNum(mrTotal(i), 2) : mrTotal(i) = 0
                        X = X + 1
                        xlApp.Cells.Range(Trim(Chr(X)) & Trim(TmpVar3)).value = FormatNum(frTotal(i), 2) : frTotal(i) = 0
                        X = X + 1 : i = i + 1
                    Loop
                    xlApp.Cells.Range("F" & Trim(TmpVar3) & ":" & Trim(Chr(70 + j * 2)) & Trim(TmpVar3)).Font.Size = 10
                    xlApp.Cells.Range("F" & Trim(TmpVar3) & ":" & Trim(Chr(70 + j * 2)) & Trim(TmpVar3)).Font.Bold = True
                    xlApp.Cells.Range("F" & Trim(TmpVar3) & ":" & Trim(Chr(70 + j * 2)) & Trim(TmpVar3)).Font.Color = RGB(0, 0, 255)
                    TmpVar3 = TmpVar3 + 1
                End If
            End If
            ' A part total, labelled "Total Fee", prints in red at size 12 when the course or part
            ' changes. It comes after the lower-level totals so that the rows nest.
            If Part <> 0 Then
                If Trim(Tmp) <> Trim(rst1.GetString(0)) Or Part <> rst1.GetByte(1) Then
                    xlApp.Cells.Range("F" & Trim(TmpVar3)).value = "Total Fee:-"
                    i = 0 : X = 71
                    Do While i <= j - 1
                        xlApp.Cells.Range(Trim(Chr(X)) & Trim(TmpVar3)).value = FormatNum(mTotal(i), 2) : mTotal(i) = 0
                        X = X + 1
                        xlApp.Cells.Range(Trim(Chr(X)) & Trim(TmpVar3)).value = FormatNum(fpTotal(i), 2) : fpTotal(i) = 0
                        X = X + 1 : i = i + 1
                    Loop
                    xlApp.Cells.Range("F" & Trim(TmpVar3) & ":" & Trim(Chr(70 + j * 2)) & Trim(TmpVar3)).Font.Size = 12
                    xlApp.Cells.Range("F" & Trim(TmpVar3) & ":" & Trim(Chr(70 + j * 2)) & Trim(TmpVar3)).Font.Bold = True
                    xlApp.Cells.Range("F" & Trim(TmpVar3) & ":" & Trim(Chr(70 + j * 2)) & Trim(TmpVar3)).Font.Color = RGB(255, 0, 0)
                    TmpVar3 = TmpVar3 + 1
                End If
            End If
            ' The course description is written only on the first row of each course. The lines
            ' below follow the same pattern for the part, the installment and the voucher, so each
            ' label appears once per group.
            If Trim(Tmp) <> Trim(rst1.GetString(0)) Then xlApp.Cells.Range("A" & Trim(TmpVar3)).value = Trim(GetCourseDescToCourseCode(rst1.GetString(0)))

            If Trim(Tmp) <> Trim(rst1.GetString(0)) Or Part <> rst1.GetByte(1) Then xlApp.Cells.Range("B" & Trim(TmpVar3)).value = Trim(GetPart(rst1.GetString(0), rst1.GetByte(1)))
            If Trim(Tmp) <> Trim(rst1.GetString(0)) Or Part <> rst1.GetByte(1) Or Inst <> rst1.GetByte(3) Then
                ' The installment description and date are looked up with the chosen session code,
                ' not the session found by the Max query.
                xlApp.Cells.Range("C" & Trim(TmpVar3)).value = GetInstallmentDescToNo(Me.cmbSessionCode.Text, rst1.GetByte(2), rst1.GetString(0), rst1.GetByte(1), rst1.GetByte(3))
                xlApp.Cells.Range("D" & Trim(TmpVar3)).value = Format(GetDateOfInstallment(Me.cmbSessionCode.Text, rst1.GetByte(2), rst1.GetString(0), rst1.GetByte(1), rst1.GetByte(3)), "dd-MMM-yyyy")
            End If
            If Trim(Tmp) <> Trim(rst1.GetString(0)) Or Part <> rst1.GetByte(1) Or Inst <> rst1.GetByte(3) Or VType <> rst1.GetByte(2) Then
                xlApp.Cells.Range("E" & Trim(TmpVar3)).value = Trim(GetVoucherTypeNameToCode(rst1.GetByte(2)))
            End If

            ' From here S_Session holds the session whose fee receipt heads apply to this voucher
            ' type. A result of 0 is treated as "not set": the connection, Excel and the form are
            ' all closed.
            S_Session = FindSessionOfLastSetingOfFeeReceipt(Me.cmbSessionCode.Text, rst1.GetByte(2))
            If S_Session = 0 Then
                MsgBox("Fee Heads On Fee Receipt Have Been Not Set For The Session. First Set It From Menu Fee Setting->Set FH In Receipt.", MsgBoxStyle.Information)
                Cn.Close() : xlApp.DisplayAlerts = False : xlApp.Quit() : Me.Close()
                Exit Sub
            End If

            ' Lists the fee heads for the row's voucher type in their receipt sequence. Each head
            ' becomes one worksheet row.
            cmd = New OleDbCommand("Select Sequence_No,FH_Code From P_FH_InVoucher Where V_Type=" & rst1.GetByte(2) & " And SessionCode=" & S_Session & " Order By Sequence_No ", Cn)
            rst = cmd.ExecuteReader
            Do While rst.Read
                xlApp.Cells.Range("F" & Trim(TmpVar3)).value = Trim(GetFH_DescToFH_Code(rst.GetString(1)))
                i = 0 : X = 71
                Do While i <= j - 1
                    ' Each amount is added to all three accumulator levels (receipt, installment
                    ' and part), so every break prints the sum of the fee head rows beneath it.
                    FTotal = GetFixedAmountOfCourse(Me.cmbSessionCode.Text, rst1.GetByte(2), rst1.GetString(0), rst1.GetByte(1), rst1.GetByte(3), rst.GetString(1), "Male", strCategory(i), Me.cmbEnrollmentType.Text)
                    xlApp.Cells.Range(Trim(Chr(X)) & Trim(TmpVar3)).value = FormatNum(FTotal, 2)
                    miTotal(i) = miTotal(i) + FTotal : mrTotal(i) = mrTotal(i) + FTotal : mTotal(i) = mTotal(i) + FTotal
                    X = X + 1

                    FTotal = GetFixedAmountOfCourse(Me.cmbSessionCode.Text, rst1.GetByte(2), rst1.GetString(0), rst1.GetByte(1), rst1.GetByte(3), rst.GetString(1), "Female", strCategory(i), Me.cmbEnrollmentType.Text)
                    xlApp.Cells.Range(Trim(Chr(X)) & Trim(TmpVar3)).value = FormatNum(FTotal, 2)
                    fiTotal(i) = fiTotal(i) + FTotal : frTotal(i) = frTotal(i) + FTotal : fpTotal(i) = fpTotal(i) + FTotal
                    X = X + 1 : i = i + 1
                Loop
                ' Moves to the next row after each fee head, so after the loop TmpVar3 is the row
                ' below the last head.
                TmpVar3 = TmpVar3 + 1
            Loop
            cmd = Nothing : rst = Nothing
            xlApp.Cells.Range("A" & Trim(TmpVar3) & ":" & Trim(Chr(70 + j * 2)) & Trim(TmpVar3)).Font.Size = 10

            ' Records this row's keys so the next row can be compared with it for breaks and label
            ' suppression.
            Tmp = rst1.GetString(0) : Part = rst1.GetByte(1) : Inst = rst1.GetByte(3) : VType = rst1.GetByte(2)
            ' Leaves one empty row after each voucher group's heads, before the next labels or
            ' break totals.
            TmpVar3 = TmpVar3 + 1
        Loop
        ' Flushes the totals of the last group after the loop, in the same receipt, installment
        ' and part order. When no installment rows were read, all three guards are still 0 and
        ' nothing is printed.
        If VType <> 0 Then
            xlApp.Cells.Range("F" & Trim(TmpVar3)).value = "Receipt Total:-"
            i = 0 : X = 71
            Do While i <= j - 1
                xlApp.Cells.Range(Trim(Chr(X)) & Trim(TmpVar3)).value = FormatNum(miTotal(i), 2) : miTotal(i) = 0
                X = X + 1
                xlApp.Cells.Range(Trim(Chr(X)) & Trim(TmpVar3)).value = FormatNum(fiTotal(i), 2) : fiTotal(i) = 0
                X = X + 1 : i = i + 1
            Loop
            xlApp.Cells.Range("F" & Trim(TmpVar3) & ":" & Trim(Chr(70 + j * 2)) & Trim(TmpVar3)).Font.Size = 10
            xlApp.Cells.Range("F" & Trim(TmpVar3) & ":" & Trim(Chr(70 + j * 2)) & Trim(TmpVar3)).Font.Bold = True
            TmpVar3 = TmpVar3 + 1
        End If
        If Inst <> 0 Then
            xlApp.Cells.Range("F" & Trim(TmpVar3)).value = "Installment Total:-"
            i = 0 : X = 71
            Do While i <= j - 1
                xlApp.Cells.Range(Trim(Chr(X)) & Trim(TmpVar3)).value = FormatNum(mrTotal(i), 2) : mrTotal(i) = 0
                X = X + 1
                xlApp.Cells.Range(Trim(Chr(X)) & Trim(TmpVar3)).value = FormatNum(frTotal(i), 2) : frTotal(i) = 0
                X = X + 1 : i = i + 1
            Loop
            xlApp.Cells.Range("F" & Trim(TmpVar3) & ":" & Trim(Chr(70 + j * 2)) & Trim(TmpVar3)).Font.Size = 10
            xlApp.Cells.Range("F" & Trim(TmpVar3) & ":" & Trim(Chr(70 + j * 2)) & Trim(TmpVar3)).Font.Bold = True
            xlApp.Cells.Range("F" & Trim(TmpVar3) & ":" & Trim(Chr(70 + j * 2)) & Trim(TmpVar3)).Font.Color = RGB(0, 0, 255)
            TmpVar3 = TmpVar3 + 1
        End If
        If Part <> 0 Then
            xlApp.Cells.Range("F" & Trim(TmpVar3)).value = "Total Fee:-"
            i = 0 : X = 71
            Do While i <= j - 1
                xlApp.Cells.Range(Trim(Chr(X)) & Trim(TmpVar3)).value = FormatNum(mTotal(i), 2) : mTotal(i) = 0
                X = X + 1
                xlApp.Cells.Range(Trim(Chr(X)) & Trim(TmpVar3)).value = FormatNum(fpTotal(i), 2) : fpTotal(i) = 0
                X = X + 1 : i = i + 1
            Loop
            xlApp.Cells.Range("F" & Trim(TmpVar3) & ":" & Trim(Chr(70 + j * 2)) & Trim(TmpVar3)).Font.Size = 12
            xlApp.Cells.Range("F" & Trim(TmpVar3) & ":" & Trim(Chr(70 + j * 2)) & Trim(TmpVar3)).Font.Bold = True
            xlApp.Cells.Range("F" & Trim(TmpVar3) & ":" & Trim(Chr(70 + j * 2)) & Trim(TmpVar3)).Font.Color = RGB(255, 0, 0)
            TmpVar3 = TmpVar3 + 1
        End If

        ' Draws borders from the header to the last written row. With no data rows TmpVar3 stays
        ' 5, so only row 4 is bordered.
        xlApp.Cells.Range("A4:" & Trim(Chr(70 + j * 2)) & Trim(TmpVar3 - 1)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous

        cmd1 = Nothing : rst1 = Nothing
        ' The workbook is shown to the user rather than saved, and Excel stays open under the
        ' user's control.
        xlApp.Visible = True
        Cn.Close()
SKIP:
    End Sub
    ''' <summary>
    ''' Writes the subject charges workbook from the third tab's controls. It uses the same title,
    ''' header, category columns, installment session lookup and label suppression as FeeStructure,
    ''' but prints no totals. Under each installment row it lists the distinct subject and fee head
    ''' pairs from P_AmountOnSubject, with amounts from XXXGetFixedAmountOnSubject for each category
    ''' and gender.
    ''' </summary>
    Private Sub FeeSettingOnSubject()
        Dim xlApp As New Excel.Application
        Dim i, j As Byte
        Dim Cn As Object
        Dim cmd1, cmd As OleDbCommand
        Dim rst1, rst As OleDbDataReader
        Dim FTotal As Double
        Dim Tmp As String, Part, Inst, VType As Byte
        Dim TmpVar3 As Long, S_Session As Byte
        Dim strCategory(50) As String
        Cn = New OleDbConnection
        Cn.ConnectionString = ConString
        Cn.Open()
        VType = 0 : Part = 0 : Inst = 0 : Tmp = "" : j = 0
        cmd1 = New OleDbCommand("Select SeqNo,CategoryName From P_Category Where Active='Y' Order By SeqNo", Cn)
        rst1 = cmd1.ExecuteReader
        Do While rst1.Read
            strCategory(j) = rst1.GetString(1)
            j = j + 1
        Loop
        cmd1 = Nothing : rst1 = Nothing
        ' Requires a course on the third tab unless chkAll3 is checked, and returns through SKIP
        ' otherwise.
        If chkAll3.CheckState = CheckState.Unchecked AndAlso Trim(cmbCourseCode3.Text) = "" Then
            MsgBox("Must select course code or check all courses.", MsgBoxStyle.Critical) : Cn.Close() : xlApp.Quit() : GoTo SKIP
        End If
        '-----------------------------------------------------------------------
        xlApp.Caption = "Fee Structure"
        xlApp.Workbooks.Add()
        xlApp.Cells.Range("A1:G1").Merge()
        xlApp.Cells.Range("A1").value = G__COMPANYNAME
        xlApp.Cells.Range("A1:G1").Font.Size = 18
        xlApp.Cells.Range("A1:G1").Font.Bold = True
        xlApp.Cells.Range("A1:G1").HorizontalAlignment = 3

        xlApp.Cells.Range("A2:G2").Merge()
        xlApp.Cells.Range("A2").value = "Charges on Subject"
        xlApp.Cells.Range("A2:G2").Font.Size = 16
        xlApp.Cells.Range("A2:G2").Font.Bold = True
        xlApp.Cells.Range("A2:G2").HorizontalAlignment = 3

        xlApp.Cells.Range("A3:G3").Merge()
        xlApp.Cells.Range("A3").value = "In Session: " & Trim(Me.lblSessionDesc.Text)
        xlApp.Cells.Range("A3:G3").Font.Size = 16
        xlApp.Cells.Range("A3:G3").Font.Bold = True
        xlApp.Cells.Range("A3:G3").HorizontalAlignment = 3

        xlApp.Cells.Range("A4").value = "Course"
        xlApp.Cells.Range("A4").ColumnWidth = 20
        xlApp.Cells.Range("B4").value = "Part"
        xlApp.Cells.Range("B3").ColumnWidth = 8
        xlApp.Cells.Range("C4").value = "Installment"
        xlApp.Cells.Range("C4").ColumnWidth = 13
        xlApp.Cells.Range("D4").value = "Inst. Date"
        xlApp.Cells.Range("D4").ColumnWidth = 10
        xlApp.Cells.Range("E4").value = "Voucher"
        xlApp.Cells.Range("E4").ColumnWidth = 15
        xlApp.Cells.Range("F4").value = "Subject / Fee Head"
        xlApp.Cells.Range("F4").ColumnWidth = 30

        Dim X As Byte : X = 71
        i = 0
        Do While i <= j - 1
            xlApp.Cells.Range(Trim(Chr(X)) & "4").value = Trim(strCategory(i)) & "(M)"
            xlApp.Cells.Range(Trim(Chr(X)) & "4").ColumnWidth = 15
            X = X + 1
            xlApp.Cells.Range(Trim(Chr(X)) & "4").value = Trim(strCategory(i)) & "(F)"
            xlApp.Cells.Range(Trim(Chr(X)) & "4").ColumnWidth = 15
            i = i + 1 : X = X + 1
        Loop
        xlApp.Cells.Range("A4:" & Trim(Chr(X - 1)) & "4").Font.Size = 12
        xlApp.Cells.Range("A4:" & Trim(Chr(X - 1)) & "4").Font.Bold = True


        ' The same filter as in FeeStructure, built from cmbCourseCode3 and cmbPart3.
        strCond = ""
        If chkAll3.CheckState = CheckState.Unchecked Then
            strCond = strCond & " And CourseCode=?"
            If Trim(cmbPart3.Text) <> "All" Then
                strCond = strCond & " And Part_Seq_No=" & GetPartSeqNo(cmbCourseCode3.Text, cmbPart3.Text) & ""
            End If
        End If

        ' Finds the latest session up to the chosen one that has installments for the filter. A
        ' NULL result makes the Byte assignment throw and leads to the message below.
        cmd1 = New OleDbCommand("Select Max(SessionCode) From P_Installment Where SessionCode<=" & Me.cmbSessionCode.Text & " " & strCond, Cn)
        If chkAll3.CheckState = CheckState.Unchecked Then
            cmd1.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode3.Text)))
        End If
        Try
            S_Session = cmd1.ExecuteScalar()
        Catch ex As Exception
            MsgBox("Installment Have Been Not Set For The Session. First Set It From Menu Fee Setting->Installment Setting.", MsgBoxStyle.Information)
            Cn.Close() : Me.Close()
            Exit Sub
        End Try
        cmd1 = Nothing

        ' The same ordered installment rows as in FeeStructure. Here the order only drives which
        ' labels are printed.
        cmd1 = New OleDbCommand("Select Distinct CourseCode,Part_Seq_No,V_Type,Installment_No,InstallmentDate From P_Installment Where SessionCode =" & S_Session & " " & strCond & " Order By CourseCode,Part_Seq_No,Installment_No,V_Type", Cn)
        If chkAll3.CheckState = CheckState.Unchecked Then
            cmd1.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode3.Text)))
        End If
        rst1 = cmd1.ExecuteReader
        TmpVar3 = 5
        Do While rst1.Read
            ' Prints each label only when its key or a higher key changes, as in FeeStructure.
            If Trim(Tmp) <> Trim(rst1.GetString(0)) Then
                xlApp.Cells.Range("A" & Trim(TmpVar3)).value = Trim(GetCourseDescToCourseCode(rst1.GetString(0)))
            End If

            If Trim(Tmp) <> Trim(rst1.GetString(0)) Or Part <> rst1.GetByte(1) Then
                xlApp.Cells.Range("B" & Trim(TmpVar3)).value = Trim(GetPart(rst1.GetString(0), rst1.GetByte(1)))
            End If
            If Trim(Tmp) <> Trim(rst1.GetString(0)) Or Part <> rst1.GetByte(1) Or Inst <> rst1.GetByte(3) Then
                xlApp.Cells.Range("C" & Trim(TmpVar3)).value = GetInstallmentDescToNo(Me.cmbSessionCode.Text, rst1.GetByte(2), rst1.GetString(0), rst1.GetByte(1), rst1.GetByte(3))
                xlApp.Cells.Range("D" & Trim(TmpVar3)).value = Format(GetDateOfInstallment(Me.cmbSessionCode.Text, rst1.GetByte(2), rst1.GetString(0), rst1.GetByte(1), rst1.GetByte(3)), "dd-MMM-yyyy")
            End If
            If Trim(Tmp) <> Trim(rst1.GetString(0)) Or Part <> rst1.GetByte(1) Or Inst <> rst1.GetByte(3) Or VType <> rst1.GetByte(2) Then
                xlApp.Cells.Range("E" & Trim(TmpVar3)).value = Trim(GetVoucherTypeNameToCode(rst1.GetByte(2)))
            End If

            ' A result of 0 stops the report, as in FeeStructure. Otherwise the session limits the
            ' subject rows queried below.
            S_Session = FindSessionOfLastSetingOfFeeReceipt(Me.cmbSessionCode.Text, rst1.GetByte(2))
            If S_Session = 0 Then
                MsgBox("Fee Heads On Fee Receipt Have Been Not Set For The Session. First Set It From Menu Fee Setting->Set FH In Receipt.", MsgBoxStyle.Information)
                Cn.Close() : Me.Close()
                Exit Sub
            End If

            ' Takes the distinct subject and fee head pairs set in any session up to S_Session for
            ' this course, part, installment and voucher type, so a pair set in several sessions
            ' is listed once. The course code is the only '?' parameter.
            cmd = New OleDbCommand("Select Distinct SubjectCode,FH_Code From P_AmountOnSubject Where V_Type=" & rst1.GetByte(2) & " And SessionCode<=" & S_Session & " And CourseCode=? And Part_Seq_No=" & rst1.GetByte(1) & " And Installment_No=" & rst1.GetByte(3) & " ", Cn)
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", rst1.GetString(0)))
            rst = cmd.ExecuteReader
            Do While rst.Read
                ' Column F shows "subject description(code) / fee head description(code)".
                xlApp.Cells.Range("F" & Trim(TmpVar3)).value = Trim(GetSubjectDescToCode(rst1.GetString(0), rst1.GetByte(1), rst.GetString(0))) & "(" & rst.GetString(0) & ") / " & Trim(GetFH_DescToFH_Code(rst.GetString(1))) & "(" & rst.GetString(1) & ")"
                i = 0 : X = 71
                Do While i <= j - 1
                    ' Looks up the male amount and then the female amount for each category.
                    ' Nothing is accumulated here.
                    FTotal = XXXGetFixedAmountOnSubject(Me.cmbSessionCode.Text, rst1.GetByte(2), rst1.GetString(0), rst1.GetByte(1), rst1.GetByte(3), rst.GetString(1), "Male", strCategory(i), Me.cmbEnrollmentType.Text, rst.GetString(0))
                    xlApp.Cells.Range(Trim(Chr(X)) & Trim(TmpVar3)).value = FormatNum(FTotal, 2)
                    X = X + 1

                    FTotal = XXXGetFixedAmountOnSubject(Me.cmbSessionCode.Text, rst1.GetByte(2), rst1.GetString(0), rst1.GetByte(1), rst1.GetByte(3), rst.GetString(1), "Female", strCategory(i), Me.cmbEnrollmentType.Text, rst.GetString(0))
                    xlApp.Cells.Range(Trim(Chr(X)) & Trim(TmpVar3)).value = FormatNum(FTotal, 2)
                    X = X + 1 : i = i + 1
                Loop
                TmpVar3 = TmpVar3 + 1
            Loop
            cmd = Nothing : rst = Nothing
            ' After the subject rows TmpVar3 is the row below the last one. The +1 below leaves a
            ' blank row before the next installment row.
            xlApp.Cells.Range("A" & Trim(TmpVar3) & ":" & Trim(Chr(70 + j * 2)) & Trim(TmpVar3)).Font.Size = 10

            Tmp = rst1.GetString(0) : Part = rst1.GetByte(1) : Inst = rst1.GetByte(3) : VType = rst1.GetByte(2)
            TmpVar3 = TmpVar3 + 1
        Loop
        ' Borders the header through the last written row.
        xlApp.Cells.Range("A4:" & Trim(Chr(70 + j * 2)) & Trim(TmpVar3 - 1)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous

        cmd1 = Nothing : rst1 = Nothing
        xlApp.Visible = True
        Cn.Close()
SKIP:
    End Sub
    ''' <summary>
    ''' Returns the charge for one subject and fee head. It first finds the latest session up to the
    ''' given one with a matching P_AmountOnSubject row, then reads Amt_Charges for that exact
    ''' session. If either step throws (for example Max gives NULL because no row matches), it
    ''' repeats both steps with the category "General" and sets G__tmpIsRecordFoundStatus to 1. If
    ''' that also throws, it sets the status to 2 and returns 0. The status is not written when the
    ''' first attempt succeeds.
    ''' </summary>
    Public Function XXXGetFixedAmountOnSubject(ByVal SessionCode As Byte, ByVal V_TypeCode As Byte, ByVal CourseCode As String, ByVal Part_Seq_No As Byte, ByVal Installment_No As Byte, ByVal FH_Code As String, ByVal Gender As String, ByVal Category As String, ByVal EnrollType As String, ByVal SubjectCode As String) As Double
        Dim Cn As Object
        Dim cmd As OleDbCommand
        Dim FeeAmt As Double
        ' As a Byte it takes the Max(SessionCode) result, which must be in 0–255. A NULL result
        ' fails the conversion and moves control to the fallback.
        Dim TmpSession As Byte
        Cn = New OleDbConnection
        Cn.ConnectionString = ConString
        Cn.open()
        ' Numeric keys are concatenated into the SQL text, while the six text keys use '?'
        ' placeholders.
        cmd = New OleDbCommand("Select Max(SessionCode) From P_AmountOnSubject Where SessionCode<=" & SessionCode & " And V_Type=" & V_TypeCode & " And CourseCode=? And Part_Seq_No=" & Part_Seq_No & " And Installment_No=" & Installment_No & " And FH_Code=? And Gender=? And Category=? And EnrollType=? And SubjectCode=?", Cn)
        ' OleDb binds by position, so the parameters must be added in the placeholder order:
        ' CourseCode, FH_Code, Gender, Category, EnrollType, SubjectCode.
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", CourseCode))
        cmd.Parameters.Add(New OleDbParameter("@FH_Code", Trim(FH_Code)))
        cmd.Parameters.Add(New OleDbParameter("@Gender", Trim(Gender)))
        cmd.Parameters.Add(New OleDbParameter("@Category", Trim(Category)))
        cmd.Parameters.Add(New OleDbParameter("@EnrollType", Trim(EnrollType)))
        cmd.Parameters.Add(New OleDbParameter("@SubjectCode", Trim(SubjectCode)))
        Try
            TmpSession = cmd.ExecuteScalar()
            cmd = Nothing
            ' Reads the amount for the exact session found above. For example, if rows exist in
            ' sessions 2 and 4 and session 5 is asked for, the charge stored for session 4 is
            ' returned.
            cmd = New OleDbCommand("Select Amt_Charges From P_AmountOnSubject Where SessionCode=" & TmpSession & " And V_Type=" & V_TypeCode & " And CourseCode=? And Part_Seq_No=" & Part_Seq_No & " And Installment_No=" & Installment_No & " And FH_Code=? And Gender=? And Category=? And EnrollType=? And SubjectCode=?", Cn)
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", CourseCode))
            cmd.Parameters.Add(New OleDbParameter("@FH_Code", Trim(FH_Code)))
            cmd.Parameters.Add(New OleDbParameter("@Gender", Trim(Gender)))
            cmd.Parameters.Add(New OleDbParameter("@Category", Trim(Category)))
            cmd.Parameters.Add(New OleDbParameter("@EnrollType", Trim(EnrollType)))
            cmd.Parameters.Add(New OleDbParameter("@SubjectCode", Trim(SubjectCode)))
            FeeAmt = cmd.ExecuteScalar()
            XXXGetFixedAmountOnSubject = FeeAmt
        Catch ex As Exception
            ' Status 1 marks that the amount comes from the "General" category rather than the
            ' requested one.
            G__tmpIsRecordFoundStatus = 1
            cmd = Nothing
            cmd = New OleDbCommand("Select Max(SessionCode) From P_AmountOnSubject Where SessionCode<=" & SessionCode & " And V_Type=" & V_TypeCode & " And CourseCode=? And Part_Seq_No=" & Part_Seq_No & " And Installment_No=" & Installment_No & " And FH_Code=? And Gender=? And Category=? And EnrollType=? And SubjectCode=?", Cn)
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", CourseCode))
            cmd.Parameters.Add(New OleDbParameter("@FH_Code", Trim(FH_Code)))
            cmd.Parameters.Add(New OleDbParameter("@Gender", Trim(Gender)))
            ' Only the category parameter changes in the fallback. Every other key keeps the
            ' caller's value.
            cmd.Parameters.Add(New OleDbParameter("@Category", "General"))
            cmd.Parameters.Add(New OleDbParameter("@EnrollType", Trim(EnrollType)))
            cmd.Parameters.Add(New OleDbParameter("@SubjectCode", Trim(SubjectCode)))
            Try
                TmpSession = cmd.ExecuteScalar()
                cmd = Nothing
                cmd = New OleDbCommand("Select Amt_Charges From P_AmountOnSubject Where SessionCode=" & TmpSession & " And V_Type=" & V_TypeCode & " And CourseCode=? And Part_Seq_No=" & Part_Seq_No & " And Installment_No=" & Installment_No & " And FH_Code=? And Gender=? And Category=? And EnrollType=? And SubjectCode=?", Cn)
                cmd.Parameters.Add(New OleDbParameter("@CourseCode", CourseCode))
                cmd.Parameters.Add(New OleDbParameter("@FH_Code", Trim(FH_Code)))
                cmd.Parameters.Add(New OleDbParameter("@Gender", Trim(Gender)))
                cmd.Parameters.Add(New OleDbParameter("@Category", "General"))
                cmd.Parameters.Add(New OleDbParameter("@EnrollType", Trim(EnrollType)))
                cmd.Parameters.Add(New OleDbParameter("@SubjectCode", Trim(SubjectCode)))
                FeeAmt = cmd.ExecuteScalar()
                XXXGetFixedAmountOnSubject = FeeAmt
            Catch ex1 As Exception
                ' Status 2 marks that neither the requested category nor "General" had a charge,
                ' and 0 is returned.
                G__tmpIsRecordFoundStatus = 2
                XXXGetFixedAmountOnSubject = 0
            End Try
        End Try
        ' Reached on every path, because both Try blocks catch all exceptions.
        Cn.close()
    End Function
    ''' <summary>
    ''' Writes the concession list for the second tab. It reads concession rows for students who
    ''' have a part record in the chosen session, sorted by registration number, installment and
    ''' voucher type. It keeps a row only when the student's session for that part equals the chosen
    ''' session and the course and part filter matches. Fee heads of type "C" are negated. A sub
    ''' total follows each student and a grand total ends the list.
    ''' </summary>
    Private Sub ConsessionList()
        Dim xlApp As New Excel.Application
        Dim Cn As Object
        Dim cmd1 As OleDbCommand
        Dim rst1 As OleDbDataReader
        ' Total is the current row's concession, CTotal the running sum for the current student,
        ' and GTotal the sum over all printed rows.
        Dim Total, GTotal, CTotal As Double
        ' TmpVar4 holds the current row's student course code. VType holds the previous printed
        ' row's installment number (column 2).
        Dim TmpVar4 As String, VType, S_SessionCode As Byte
        ' TmpVar5 is the next worksheet row, starting at 5. TmpVar6 is the previous printed
        ' registration number, and 0 means nothing has been printed yet.
        Dim TmpVar5, TmpVar6 As Long


        Cn = New OleDbConnection
        Cn.ConnectionString = ConString
        Cn.Open()    '-----------------------------------------------------------------------
        TmpVar6 = 0 : TmpVar4 = "" : CTotal = 0 : GTotal = 0
        ' Requires a course on the concession tab unless chkAll2 is checked.
        If chkAll2.CheckState = CheckState.Unchecked AndAlso Trim(cmbCourseCode1.Text) = "" Then
            MsgBox("Must select course code or check all courses.", MsgBoxStyle.Critical) : Cn.Close() : xlApp.Quit() : GoTo SKIP
        End If

        '-----------------------------------------------------------------------
        xlApp.Caption = "Fee Structure"
        xlApp.Workbooks.Add()
        xlApp.Cells.Range("A1:I1").Merge()
        xlApp.Cells.Range("A1").value = G__COMPANYNAME
        xlApp.Cells.Range("A1:I1").Font.Size = 18
        xlApp.Cells.Range("A1:I1").Font.Bold = True
        xlApp.Cells.Range("A1:I1").HorizontalAlignment = 3

        xlApp.Cells.Range("A2:I2").Merge()
        xlApp.Cells.Range("A2").value = "Concession List"
        xlApp.Cells.Range("A2:I2").Font.Size = 16
        xlApp.Cells.Range("A2:I2").Font.Bold = True
        xlApp.Cells.Range("A2:I2").HorizontalAlignment = 3

        xlApp.Cells.Range("A3:I3").Merge()
        xlApp.Cells.Range("A3").value = "In Session: " & Trim(Me.lblSessionDesc.Text)
        xlApp.Cells.Range("A3:I3").Font.Size = 16
        xlApp.Cells.Range("A3:I3").Font.Bold = True
        xlApp.Cells.Range("A3:I3").HorizontalAlignment = 3

        xlApp.Cells.Range("A4").value = "Registration No."
        xlApp.Cells.Range("A4").ColumnWidth = 17
        xlApp.Cells.Range("B4").value = "Student's Name"
        xlApp.Cells.Range("B3").ColumnWidth = 25
        xlApp.Cells.Range("C4").value = "Course"
        xlApp.Cells.Range("C4").ColumnWidth = 25
        xlApp.Cells.Range("D4").value = "Part"
        xlApp.Cells.Range("D4").ColumnWidth = 10
        xlApp.Cells.Range("E4").value = "Installment"
        xlApp.Cells.Range("E4").ColumnWidth = 15
        xlApp.Cells.Range("F4").value = "Voucher"
        xlApp.Cells.Range("F4").ColumnWidth = 15
        xlApp.Cells.Range("G4").value = "Fee Head"
        xlApp.Cells.Range("G4").ColumnWidth = 20
        xlApp.Cells.Range("H4").value = "Concession(Rs.)"
        xlApp.Cells.Range("H4").ColumnWidth = 14
        xlApp.Cells.Range("I4").value = "Comments"
        xlApp.Cells.Range("I4").ColumnWidth = 14

        xlApp.Cells.Range("A4:I4").Font.Size = 12
        xlApp.Cells.Range("A4:I4").Font.Bold = True

        ' The subquery keeps only registrations with a P_StudentInPart row in the chosen session.
        ' The columns come back in this order: registration, part, installment, voucher type, fee
        ' head, comments.
        cmd1 = New OleDbCommand("Select Registration_No,Part_Seq_No,Installment_No,V_Type,FH_Code,Comments From P_Concession Where Registration_No In (Select P_StudentInPart.Registration_No From P_Student,P_StudentInPart Where P_StudentInPart.Registration_No=P_Student.Registration_No And P_StudentInPart.SessionCode=" & Trim(Me.cmbSessionCode.Text) & " )  Order By Registration_No,Installment_No,V_Type", Cn)

        rst1 = cmd1.ExecuteReader
        TmpVar5 = 5
        Do While rst1.Read
            ' Registration_No is read as a 64-bit integer. The session is looked up for that
            ' student and the row's part.
            S_SessionCode = GetSessionCodeOfStudent(rst1.GetInt64(0), rst1.GetByte(1))
            If S_SessionCode = Trim(Me.cmbSessionCode.Text) Then
                TmpVar4 = GetCourseCodeOfStudent(rst1.GetInt64(0))
                ' A row is accepted when the student's course equals the selected course and the
                ' part is "All", when the course matches and this part's description equals the
                ' selected part, or when all courses are checked.
                If (Trim(cmbCourseCode1.Text) = Trim(TmpVar4) And Trim(cmbPart1.Text) = "All") Or (Trim(cmbCourseCode1.Text) = Trim(TmpVar4) And Trim(cmbPart1.Text) = Trim(GetPart(TmpVar4, rst1.GetByte(1)))) Or chkAll2.CheckState = CheckState.Checked Then
                    ' When the registration changes after at least one printed row, the previous
                    ' student's sub total is written in blue and CTotal is reset.
                    If TmpVar6 <> 0 Then
                        If TmpVar6 <> rst1.GetInt64(0) Then
                            xlApp.Cells.Range("G" & Trim(TmpVar5)).value = "Sub Total:-" : xlApp.Cells.Range("H" & Trim(TmpVar5)).value = FormatNum(CTotal, 2)
                            xlApp.Cells.Range("G" & Trim(TmpVar5) & ":" & "H" & Trim(TmpVar5)).Font.Size = 12
                            xlApp.Cells.Range("G" & Trim(TmpVar5) & ":" & "H" & Trim(TmpVar5)).Font.Bold = True
                            xlApp.Cells.Range("G" & Trim(TmpVar5) & ":" & "H" & Trim(TmpVar5)).Font.Color = RGB(0, 0, 255)
                            CTotal = 0 : TmpVar5 = TmpVar5 + 1
                        End If
                    End If
                    ' Registration, name, course and part are written only on a student's first
                    ' printed row.
                    If TmpVar6 <> rst1.GetInt64(0) Then
                        xlApp.Cells.Range("A" & Trim(TmpVar5)).value = rst1.GetInt64(0)
                        xlApp.Cells.Range("B" & Trim(TmpVar5)).value = Trim(GetStudentNameToReg(rst1.GetInt64(0)))
                        xlApp.Cells.Range("C" & Trim(TmpVar5)).value = Trim(GetCourseDescToCourseCode(TmpVar4))
                        xlApp.Cells.Range("D" & Trim(TmpVar5)).value = Trim(GetPart(TmpVar4, rst1.GetByte(1)))
                    End If
                    ' The installment description is written when the student or the installment
                    ' number changes. Voucher type (column 3) and installment (column 2) are
                    ' passed in the order the lookup takes them in the other reports.
                    If TmpVar6 <> rst1.GetInt64(0) Or VType <> rst1.GetByte(2) Then
                        xlApp.Cells.Range("E" & Trim(TmpVar5)).value = GetInstallmentDescToNo(Me.cmbSessionCode.Text, rst1.GetByte(3), TmpVar4, rst1.GetByte(1), rst1.GetByte(2))
                    End If
                    xlApp.Cells.Range("F" & Trim(TmpVar5)).value = Trim(GetVoucherTypeNameToCode(rst1.GetByte(3)))
                    xlApp.Cells.Range("G" & Trim(TmpVar5)).value = Trim(GetFH_DescToFH_Code(rst1.GetString(4)))
                    Total = GetConcessionAmount(rst1.GetInt64(0), rst1.GetByte(1), rst1.GetByte(3), rst1.GetByte(2), rst1.GetByte(2), rst1.GetString(4), 0)
                    ' A fee head whose type is "C" has its concession sign flipped before it is
                    ' printed and summed. For example, 500 becomes -500 and lowers the sub total
                    ' by 500.
                    If Trim(GetFH_TypeToFH_Code(rst1.GetString(4))) = "C" Then Total = (-1) * Total
                    xlApp.Cells.Range("H" & Trim(TmpVar5)).value = FormatNum(Total, 2)
                    xlApp.Cells.Range("I" & Trim(TmpVar5)).value = Trim(rst1.GetString(5))
                    xlApp.Cells.Range("A" & Trim(TmpVar5) & ":" & "I" & Trim(TmpVar5)).Font.Size = 10
                    ' Only accepted rows update the previous-key values and the totals. Rows
                    ' filtered out above do not affect breaks or sums.
                    TmpVar6 = rst1.GetInt64(0) : VType = rst1.GetByte(2)
                    CTotal = CTotal + Total : GTotal = GTotal + Total
                    TmpVar5 = TmpVar5 + 1

                End If
            End If
        Loop
        ' Flushes the last student's sub total. It is skipped when no row was printed, because
        ' TmpVar6 is still 0.
        If TmpVar6 <> 0 Then
            xlApp.Cells.Range("G" & Trim(TmpVar5)).value = "Sub Total:-" : xlApp.Cells.Range("H" & Trim(TmpVar5)).value = FormatNum(CTotal, 2)
            xlApp.Cells.Range("G" & Trim(TmpVar5) & ":" & "H" & Trim(TmpVar5)).Font.Size = 12
            xlApp.Cells.Range("G" & Trim(TmpVar5) & ":" & "H" & Trim(TmpVar5)).Font.Bold = True
            xlApp.Cells.Range("G" & Trim(TmpVar5) & ":" & "H" & Trim(TmpVar5)).Font.Color = RGB(0, 0, 255)
            CTotal = 0 : TmpVar5 = TmpVar5 + 1
        End If

        ' The grand total is written in red below the last sub total, again only when at least one
        ' row was printed.
        If TmpVar6 <> 0 Then
            xlApp.Cells.Range("G" & Trim(TmpVar5)).value = "Grand Total:-" : xlApp.Cells.Range("H" & Trim(TmpVar5)).value = FormatNum(GTotal, 2)
            xlApp.Cells.Range("G" & Trim(TmpVar5) & ":" & "H" & Trim(TmpVar5)).Font.Size = 12
            xlApp.Cells.Range("G" & Trim(TmpVar5) & ":" & "H" & Trim(TmpVar5)).Font.Bold = True
            xlApp.Cells.Range("G" & Trim(TmpVar5) & ":" & "H" & Trim(TmpVar5)).Font.Color = RGB(255, 0, 0)
            GTotal = 0 : TmpVar5 = TmpVar5 + 1
        End If

        ' Borders run from the header to the last written row. With no rows printed TmpVar5 stays
        ' 5, so only row 4 is bordered.
        xlApp.Cells.Range("A4:I" & Trim(TmpVar5 - 1)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous

        cmd1 = Nothing : rst1 = Nothing
        xlApp.Visible = True
        Cn.Close()   '-----------------------------------------------------------------------


SKIP:

    End Sub

    ''' <summary>
    ''' Closes the form through the same ExitPoint path that the Escape key uses.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()

    End Sub
End Class
