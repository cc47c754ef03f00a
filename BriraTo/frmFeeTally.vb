' Lists the students enrolled in a chosen session, optionally narrowed by course, part and
' enrollment type, next to the fee vouchers each has submitted, and can copy that list into a new
' Excel workbook. Load fills the session and course pickers, and choosing a course fills the part
' picker. Changing the session, course or part calls ClearGrid, which empties the grid and totals
' and disables the export button. ShowData reads the students, then queries each student's
' vouchers and adds extra grid rows for later vouchers. ShowInExcel reads the grid and the total
' labels back out row by row.
Imports System.Data.OleDb
Imports ADODB
Public Class frmFeeTally
    ''' <summary>
    ''' Set from the session picker's text by implicit conversion to Byte, so text that is not a
    ''' number from 0 to 255 throws; ShowData reads the picker text directly, not this field.
    ''' </summary>
    Dim SessionCode As Byte
    ''' <summary>
    ''' ShowData declares a local of the same name, which hides this field inside that method.
    ''' </summary>
    Dim strCond As String

    Private Sub frmFeeTally_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()

        Me.MdiParent = MDIParent1

        Dim cmd As OleDbCommand = New OleDbCommand("Select SessionCode From P_Session", cn)
        Dim dr As OleDbDataReader
        dr = cmd.ExecuteReader
        While dr.Read
            ' Session codes are read as bytes and turned into text by Trim before they are listed.
            cmbSessionCode.Items.Add(Trim(dr.GetByte(0)))
        End While

        cmd = Nothing
        dr = Nothing
        ' Only courses marked Active='Y' are offered; the leading "All" entry tells ShowData to
        ' add no course filter.
        cmd = New OleDbCommand("Select CourseCode From P_Course Where Active='Y'", cn)
        dr = cmd.ExecuteReader
        cmbCourseCode.Items.Clear()
        cmbCourseCode.Items.Add("All")
        While dr.Read
            cmbCourseCode.Items.Add(Trim(dr.GetString(0)))
        End While
        cmbCourseCode.Text = "All"
        ' "All" here likewise means ShowData adds no enrollment type filter.
        cmbEnrollmentType.Text = "All"
        cmd = Nothing
        dr = Nothing

        cmbSessionCode.Text = Trim(G__CUR_SESSIONCODE)
        lblSessionDesc.Text = G__CUR_SESSIONDESC

        cn.Close()

        ' Starts with an empty grid, zero totals and export disabled until Show is pressed.
        ClearGrid()

    End Sub
    Private Sub frmFeeTally_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAsc As Short
        KeyAsc = Asc(e.KeyChar)
        ' Escape closes the form, and Enter is turned into Tab so it moves focus to the next
        ' control.
        If KeyAsc = Keys.Escape Then
            ExitPoint()


        ElseIf KeyAsc = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If

        ' KeyAsc is not changed above, so the key passes through as typed; the zero check below
        ' only swallows a null character.
        e.KeyChar = Chr(KeyAsc)

        If KeyAsc = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbSessionCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSessionCode.SelectedValueChanged
        lblSessionDesc.Text = GetSessionDesciption(cmbSessionCode.Text)
        SessionCode = cmbSessionCode.Text
        ClearGrid()
    End Sub
    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()

        ' A blank course skips the part lookup but still reaches EndPoint, so the connection is
        ' closed and the grid cleared.
        If Trim(cmbCourseCode.Text) = "" Then GoTo EndPoint
        txtCourseDescription.Text = GetCourseDescToCourseCode(cmbCourseCode.Text)

        Dim cmd As OleDbCommand
        cmd = New OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", cn)
        ' The single ? placeholder is bound by position to this parameter; the name is not used
        ' for matching.
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        Dim dr As OleDbDataReader
        dr = cmd.ExecuteReader

        cmbPart.Items.Clear()
        ' As with the course list, "All" means ShowData adds no part filter.
        cmbPart.Items.Add("All")
        While dr.Read
            cmbPart.Items.Add(Trim(dr.GetString(0)))
        End While
        cmbPart.Text = "All"

EndPoint:
        cn.Close()
        ClearGrid()
    End Sub

    Private Sub cmbPart_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPart.SelectedValueChanged
        ClearGrid()
    End Sub


    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        ShowWaitWindow()
        ShowInExcel()
        HideWaitWindow()
    End Sub

    ''' <summary>
    ''' Builds a new workbook with three merged title rows across A to K, column headers in row 4,
    ''' data from row 5 and totals below. Grid columns 1 to 10 map to B to K, the check box column
    ''' is not exported, and column A gets a running number for every grid row, including the extra
    ''' voucher rows. Example: with 3 grid rows, data fills rows 5 to 7, J ends at 8, borders cover
    ''' A4:K7 and the totals go in C9, C10 and C11.
    ''' </summary>
    Private Sub ShowInExcel()
        Dim M_EXCEL As Excel.Application
        M_EXCEL = New Excel.ApplicationClass
        M_EXCEL.Caption = "Fee Tally List"
        M_EXCEL.Workbooks.Add()
        M_EXCEL.Cells.Range("A1:K1").Merge()
        M_EXCEL.Cells.Range("A1").Value = G__COMPANYNAME
        M_EXCEL.Cells.Range("A1:K1").Font.Size = 18
        M_EXCEL.Cells.Range("A1:K1").Font.Bold = True
        M_EXCEL.Cells.Range("A1:K1").HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

        M_EXCEL.Cells.Range("A2:K2").Merge()
        M_EXCEL.Cells.Range("A2").Value = "Fee Tally List"
        M_EXCEL.Cells.Range("A2:K2").Font.Size = 16
        M_EXCEL.Cells.Range("A2:K2").Font.Bold = True
        M_EXCEL.Cells.Range("A2:K2").HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

        M_EXCEL.Cells.Range("A3:K3").Merge()
        M_EXCEL.Cells.Range("A3").Value = "In Session: " & Trim(lblSessionDesc.Text)
        M_EXCEL.Cells.Range("A3:K3").Font.Size = 16
        M_EXCEL.Cells.Range("A3:K3").Font.Bold = True
        M_EXCEL.Cells.Range("A3:K3").HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

        M_EXCEL.Cells.Range("A4").Value = "Sr.No."
        M_EXCEL.Cells.Range("A4").ColumnWidth = 5
        M_EXCEL.Cells.Range("B4").Value = "Reg. No."
        M_EXCEL.Cells.Range("B3").ColumnWidth = 7
        M_EXCEL.Cells.Range("C4").Value = "Student Name"
        M_EXCEL.Cells.Range("C4").ColumnWidth = 30
        M_EXCEL.Cells.Range("D4").Value = "Father Name"
        M_EXCEL.Cells.Range("D4").ColumnWidth = 30
        M_EXCEL.Cells.Range("E4").Value = "Enroll.Type"
        M_EXCEL.Cells.Range("E4").ColumnWidth = 10
        M_EXCEL.Cells.Range("F4").Value = "Gender"
        M_EXCEL.Cells.Range("F4").ColumnWidth = 7
        M_EXCEL.Cells.Range("G4").Value = "Category"
        M_EXCEL.Cells.Range("G4").ColumnWidth = 8
        M_EXCEL.Cells.Range("H4").Value = "Voucher Type"
        M_EXCEL.Cells.Range("H4").ColumnWidth = 13
        M_EXCEL.Cells.Range("I4").Value = "Book No."
        M_EXCEL.Cells.Range("I4").ColumnWidth = 8
        M_EXCEL.Cells.Range("J4").Value = "V.Sr.No."
        M_EXCEL.Cells.Range("J4").ColumnWidth = 8
        M_EXCEL.Cells.Range("K4").Value = "Amount"
        M_EXCEL.Cells.Range("K4").ColumnWidth = 8
        M_EXCEL.Cells.Range("A4:K4").Font.Size = 12
        M_EXCEL.Cells.Range("A4:K4").Font.Bold = True

        Dim I As Integer
        Dim J As Long
        J = 5
        For I = 0 To DGrid.RowCount - 1
            M_EXCEL.Cells.Range("A" & Trim(J)).Value = I + 1
            M_EXCEL.Cells.Range("B" & Trim(J)).Value = DGrid.Item(1, I).Value
            M_EXCEL.Cells.Range("C" & Trim(J)).Value = DGrid.Item(2, I).Value
            M_EXCEL.Cells.Range("D" & Trim(J)).Value = DGrid.Item(3, I).Value
            M_EXCEL.Cells.Range("E" & Trim(J)).Value = DGrid.Item(4, I).Value
            M_EXCEL.Cells.Range("F" & Trim(J)).Value = DGrid.Item(5, I).Value
            M_EXCEL.Cells.Range("G" & Trim(J)).Value = DGrid.Item(6, I).Value
            M_EXCEL.Cells.Range("H" & Trim(J)).Value = DGrid.Item(7, I).Value
            M_EXCEL.Cells.Range("I" & Trim(J)).Value = DGrid.Item(8, I).Value
            M_EXCEL.Cells.Range("J" & Trim(J)).Value = DGrid.Item(9, I).Value
            M_EXCEL.Cells.Range("K" & Trim(J)).Value = DGrid.Item(10, I).Value
            J = J + 1

        Next
        ' J is one past the last data row here, so J - 1 is the last row written; with an empty
        ' grid the range is only the header row A4:K4.
        M_EXCEL.Cells.Range("A4:K" & Trim(J - 1)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
        M_EXCEL.Cells.Range("A4:K" & Trim(J - 1)).Font.Size = 10

        M_EXCEL.Cells.Range("C" & Trim(J + 1)).Value = lblTotStud.Text
        M_EXCEL.Cells.Range("C" & Trim(J + 2)).Value = lblTotFeeSubmited.Text
        M_EXCEL.Cells.Range("C" & Trim(J + 3)).Value = lblTotNotFeeSubmited.Text
        M_EXCEL.Cells.Range("C" & Trim(J + 1) & ":C" & Trim(J + 3)).Font.Size = 12
        M_EXCEL.Cells.Range("C" & Trim(J + 1) & ":C" & Trim(J + 3)).Font.Bold = True

        ' Excel is shown only after it is filled and is left open for the user.
        M_EXCEL.Visible = True
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ShowWaitWindow()
        ShowData()
        HideWaitWindow()
    End Sub

    Private Sub ShowData()
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()
        Dim strCond As String
        strCond = ""
        Dim cmd As OleDbCommand, cmd2 As OleDbCommand
        Dim dr As OleDbDataReader, dr2 As OleDbDataReader, FoundFirst As Boolean
        ' Conditions are added in the same order as the parameters below (course, then enrollment
        ' type), which matters because OleDb binds ? placeholders by position. The part condition
        ' is written in as a number, so it takes no parameter slot.
        If Trim(Me.cmbCourseCode.Text) <> "All" Then
            strCond = strCond + " And CourseCode=? "
        End If
        If Trim(Me.cmbPart.Text) <> "All" Then
            strCond = strCond + " And Part_Seq_No=" & GetPartSeqNo(Me.cmbCourseCode.Text, Me.cmbPart.Text) & ""
        End If
        If Trim(Me.cmbEnrollmentType.Text) <> "All" Then
            strCond = strCond + " And EnrollmentType=? "
        End If
        ' Joins each student to their enrollment row for the session whose code is taken from the
        ' picker text.
        cmd = New OleDbCommand("Select P_Student.Registration_No,EnrollmentType,StudentName,FatherName,Gender,Category From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=" + Me.cmbSessionCode.Text + "" + strCond, cn)
        If Trim(Me.cmbCourseCode.Text) <> "All" Then
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        End If
        If Trim(Me.cmbEnrollmentType.Text) <> "All" Then
            cmd.Parameters.Add(New OleDbParameter("@EnrollmentType", Trim(cmbEnrollmentType.Text)))
        End If
        dr = cmd.ExecuteReader

        DGrid.Columns(0).Width = 30
        DGrid.Columns(1).Width = 80
        DGrid.Columns(2).Width = 200
        DGrid.Columns(3).Width = 200
        DGrid.Columns(4).Width = 80
        DGrid.Columns(5).Width = 80
        DGrid.Columns(6).Width = 80
        DGrid.Columns(7).Width = 100
        DGrid.Columns(8).Width = 50
        DGrid.Columns(9).Width = 50
        DGrid.Columns(10).Width = 80


        ' Removes rows left over from an earlier Show before rebuilding.
        DGrid.RowCount = 0


        Dim TotalFeeSubmited As Long = 0, TotalNoFeeSubmited As Long = 0, TotalStudents As Long = 0
        While dr.Read
            DGrid.RowCount = DGrid.RowCount + 1
            TotalStudents = TotalStudents + 1
            DGrid.Item(0, DGrid.RowCount - 1).Value = True 'Select check box
            ' The query's column order (RegNo, EnrollmentType, StudentName, FatherName, Gender,
            ' Category) differs from the grid's, so the ordinals here are mapped one by one.
            DGrid.Item(1, DGrid.RowCount - 1).Value = dr.GetInt64(0) 'RegNo
            DGrid.Item(2, DGrid.RowCount - 1).Value = dr.GetString(2) 'strutName
            DGrid.Item(3, DGrid.RowCount - 1).Value = dr.GetString(3) 'FName
            DGrid.Item(4, DGrid.RowCount - 1).Value = dr.GetString(1) 'EnrollType
            DGrid.Item(5, DGrid.RowCount - 1).Value = dr.GetString(4) 'Gender
            DGrid.Item(6, DGrid.RowCount - 1).Value = dr.GetString(5) 'Category
            DGrid.Item(7, DGrid.RowCount - 1).Value = "" 'Feesubmission Voucher type
            DGrid.Item(8, DGrid.RowCount - 1).Value = "" 'Feesubmission Book No.
            DGrid.Item(9, DGrid.RowCount - 1).Value = "" 'Feesubmission Sr.No.
            DGrid.Item(10, DGrid.RowCount - 1).Value = "" 'Fee Submited Amount
            ' Keeps the student's own row index so it can be coloured later, after voucher rows
            ' may have been added below it.
            Dim RPointer As Integer = DGrid.RowCount - 1
            ' Fetches this student's vouchers with Flag='O' in date order. The first voucher fills
            ' the student's row, and each later one adds a row that has only columns 7 to 10
            ' filled.
            cmd2 = New OleDbCommand("Select V_No,V_Type,BookNo,VSrNo From P_FeeVoucher Where SessionCode=" + Me.cmbSessionCode.Text + " And Flag='O' And Registration_No=" + dr.GetInt64(0).ToString + " Order By V_Date", cn)
            dr2 = cmd2.ExecuteReader
            FoundFirst = False
            While dr2.Read
                If FoundFirst = True Then
                    DGrid.RowCount = DGrid.RowCount + 1
                End If
                FoundFirst = True
                ' The voucher type byte is turned into its display name by the lookup.
                DGrid.Item(7, DGrid.RowCount - 1).Value = GetVoucherTypeNameToCode(dr2.GetByte(1)) 'Feesubmission Voucher type
                DGrid.Item(8, DGrid.RowCount - 1).Value = dr2.GetInt16(2) 'Feesubmission Book No.
                DGrid.Item(9, DGrid.RowCount - 1).Value = dr2.GetInt64(3) 'Feesubmission Sr.No.
                ' The amount shown comes from NetAmountReceived for this voucher number and type.
                DGrid.Item(10, DGrid.RowCount - 1).Value = NetAmountReceived(dr2.GetInt64(0), dr2.GetByte(1)) 'Fee Submited Amount
            End While
            ' The totals count students, not vouchers. Example: with 3 students, where one has two
            ' vouchers and one has none, the grid gets 4 rows, TotalStudents is 3,
            ' TotalFeeSubmited is 2 and TotalNoFeeSubmited is 1.
            If FoundFirst = True Then
                TotalFeeSubmited = TotalFeeSubmited + 1
            Else
                TotalNoFeeSubmited = TotalNoFeeSubmited + 1
                ' Only the check box cell of the student's own row is coloured red, marking a
                ' student with no voucher.
                DGrid.Item(0, RPointer).Style.BackColor = Color.Red
            End If
            dr2.Close()
            cmd2 = Nothing : dr2 = Nothing
        End While
        ' These texts use the same format that ClearGrid writes, and ShowInExcel copies them as
        ' they are.
        lblTotStud.Text = "No. of Students:" & TotalStudents
        lblTotFeeSubmited.Text = "No. of Students Fee Submited:" & TotalFeeSubmited
        lblTotNotFeeSubmited.Text = "No. of Students Not Fee Submited:" & TotalNoFeeSubmited

        cmd = Nothing : dr = Nothing
        cn.Close()
        ' Export is turned on only when at least one row was produced; this method never turns it
        ' off.
        If DGrid.RowCount > 0 Then cmdSend.Enabled = True
    End Sub

    ''' <summary>
    ''' Resets the grid, the three totals and the export button, so a change of filter cannot be
    ''' exported until Show runs again.
    ''' </summary>
    Private Sub ClearGrid()
        DGrid.RowCount = 0
        lblTotStud.Text = "No. of Students:0"
        lblTotFeeSubmited.Text = "No. of Students Fee Submited:0"
        lblTotNotFeeSubmited.Text = "No. of Students Not Fee Submited:0"
        cmdSend.Enabled = False

    End Sub
End Class
