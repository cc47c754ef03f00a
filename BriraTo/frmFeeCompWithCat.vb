' Builds a per-student fee comparison for one session, voucher type and student category and
' copies it into a new Excel workbook. Load fills the selection combos from the database, choosing
' a course refills its parts, and the send button validates both categories, refreshes byteV_Type,
' then runs SetGrid followed by SendInExcel. Grid is the only link between the two steps: rows 0
' to 4 hold per-column data such as the fee head code in row 0 and the width in row 2, and row 5
' holds captions. Each student takes three rows from row 6 on, and one row of difference totals
' closes the grid.
Imports System.Data.OleDb
Public Class frmFeeCompWithCat
    Dim SrNo As Integer
    Private Perm As New DatabaseLibrary.PermissionOnCCC(200)
    Dim FinYearCode As Integer
    Dim SessionCode As Byte
    Dim dtFromDate, dtToDate As Date
    ''' <summary>
    ''' Voucher type code set from cmbVoucher on load and again before each run; SetGrid puts it
    ''' into the fee head query and passes it to every amount lookup.
    ''' </summary>
    Dim byteV_Type As Byte
    'Regarding Print Report
    Private prnObj As New CommonLibrary.PrintReport
    Private Page As Long
    Private MyFont As Font
    Private MyTempFont As Font
    Private IsReportHeader As Boolean
    Private IsPageHeader As Boolean
    Private IsReportFooter As Boolean
    Private IsPageFooter As Boolean
    Private LinePerPage As Single
    Private YCo_ordinate As Single
    Private LeftMarg As Single
    Private RightMarg As Single
    Private HeightOfNextLine As Single
    Private LeftAline As StringFormat = New StringFormat
    Private CenterAline As StringFormat = New StringFormat
    Private RightAline As StringFormat = New StringFormat
    Private RepSection As Byte

    Dim strCond As String
    Dim strFixCond As String
    'Alignment Parameter 1 for Left, 2 for Center, 3 for Right
    Private AligmentPara As Byte
    Private PrnPixelRatioX As Byte
    Private NormalFontSize As Integer
    Private NormalFontFace As String
    Private strPrintSetupSource As String
    Private VLine_Y1, VLine_Y2, VLine_X, VLine_XL As Single
    Private iRR, iCC As Integer
    Private cmd1 As OleDbCommand
    Private dtRd1 As OleDbDataReader

    ''' <summary>
    ''' Uses one connection for all combo queries and closes it at the end.
    ''' </summary>
    Private Sub frmFeeCompWithCat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Cn As New OleDbConnection With {.ConnectionString = ConString}
        Dim cmd As OleDbCommand
        Dim dtRd As OleDbDataReader
        Cn.Open()
        Me.MdiParent = MDIParent1
        dtFromDate = G__CUR_DATE
        dtToDate = G__CUR_DATE
        'Fill All Session In ComboBox
        cmd = New OleDbCommand("Select SessionCode From P_Session", Cn)
        dtRd = cmd.ExecuteReader
        While dtRd.Read
            ' SessionCode is read with GetByte, so the column must hold a byte-sized value.
            cmbSessionCode.Items.Add(Trim(dtRd.GetByte(0)))
        End While
        cmd = Nothing
        dtRd = Nothing

        strPrintSetupSource = "Detail Fee Resister"
        ' Only voucher types with codes above 100 up to 102 in the REC category are offered.
        cmd = New OleDbCommand("Select VoucherTypeName From tblVoucherType Where VoucherTypeCode>100 And VoucherTypeCode<=102 And VoucherCategory='REC'", Cn)
        dtRd = cmd.ExecuteReader
        cmbVoucher.Items.Clear()
        While dtRd.Read
            cmbVoucher.Items.Add(Trim(dtRd.GetString(0)))
        End While
        cmd = Nothing
        dtRd = Nothing

        ' The first voucher is preselected so byteV_Type has a value even if the user never
        ' touches the combo.
        If cmbVoucher.Items.Count > 0 Then
            cmbVoucher.Text = cmbVoucher.Items.Item(0)
            byteV_Type = GetVoucherTypeCodeToName(cmbVoucher.Text)
        End If

        'Add All Course Code On CourseCode Combo
        cmd = New OleDbCommand("Select CourseCode From P_Course Where Active='Y'", Cn)
        dtRd = cmd.ExecuteReader
        cmbCourseCode.Items.Clear()
        ' The leading "All" item is what SetGrid checks to skip the course filter.
        cmbCourseCode.Items.Add("All")
        While dtRd.Read
            cmbCourseCode.Items.Add(Trim(dtRd.GetString(0)))
        End While
        cmd = Nothing
        dtRd = Nothing
        cmbCourseCode.Text = "All"
        cmbPart.Text = "All"


        ' The same category list fills both combos: cmbCategory selects which students are listed,
        ' while cmbCategoryWith is passed to GetFixedAmountOfStudent when the actual amounts are
        ' looked up.
        cmd = New OleDbCommand("Select Distinct CategoryName From P_Category Where Active='Y'", Cn)
        dtRd = cmd.ExecuteReader
        While dtRd.Read
            cmbCategory.Items.Add(Trim(dtRd.GetString(0)))
            cmbCategoryWith.Items.Add(Trim(dtRd.GetString(0)))
        End While
        cmd = Nothing

        cmbSessionCode.Text = Trim(G__CUR_SESSIONCODE)
        lblSessionDesc.Text = (G__CUR_SESSIONDESC)
        ' Grid stays hidden; it only serves as a buffer between SetGrid and SendInExcel.
        Grid.Visible = False
        Cn.Close()
    End Sub

    ''' <summary>
    ''' Escape closes the form and Enter is turned into a Tab so focus moves to the next control.
    ''' </summary>
    Private Sub frmFeeCompWithCat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim intKya As Short
        intKya = Asc(e.KeyChar)
        Select Case intKya
            Case Keys.Escape
                ExitPoint()
            Case Keys.Enter


                SendKeys.Send("{TAB}")
        End Select
        e.KeyChar = Chr(intKya)
        If intKya = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Refills the part list for the chosen course. Choosing "All" also runs the query, with "All"
    ''' as the course code, so the list holds only its own "All" entry unless a course with that
    ''' code exists.
    ''' </summary>
    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim Cn As New OleDbConnection With {.ConnectionString = ConString}
        Dim dtRd As OleDbDataReader
        Dim cmd As OleDbCommand
        Cn.Open()

        If Trim(cmbCourseCode.Text) <> "" Then
            txtCourseDescription.Text = GetCourseDescToCourseCode(cmbCourseCode.Text)
            cmd = New OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", Cn)
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            dtRd = cmd.ExecuteReader

            ' Clearing and resetting to "All" keeps a part from the previous course from staying
            ' selected.
            cmbPart.Items.Clear()
            cmbPart.Items.Add("All")
            While dtRd.Read
                cmbPart.Items.Add(Trim(dtRd.GetString(0)))
            End While
            cmbPart.Text = "All"
        End If

        Cn.Close()
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ExitPoint()
    End Sub

    Private Sub cmbSessionCode_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSessionCode.SelectedValueChanged
        lblSessionDesc.Text = GetSessionDesciption(cmbSessionCode.Text)
        ' The text is converted implicitly to Byte, so a non-numeric or out-of-range session text
        ' fails here.
        SessionCode = cmbSessionCode.Text
    End Sub

    ''' <summary>
    ''' Lays out columns 0 to 6 as fixed student columns, appends one column per fee head and then a
    ''' total column, and fills three rows per student with actual, deposited and difference
    ''' amounts.
    ''' </summary>
    Private Sub SetGrid()
        Dim Cn As New OleDbConnection With {.ConnectionString = ConString}
        Cn.Open()
        Grid.Clear()
        Dim cmd, cmd1 As OleDbCommand
        Dim dtRd, dtRd1 As OleDbDataReader
        Dim ColCount As Integer, Seq_No As Byte

        ' Row 2 of each column holds a width that SendInExcel uses as the Excel column width;
        ' fixed columns are marked "S__" in row 4 while fee head columns leave it blank.
        Grid.Cols = 7
        Grid.Rows = 6
        Grid.TextMatrix(5, 0) = "Sr.No."
        Grid.TextMatrix(2, 0) = 4
        Grid.TextMatrix(4, 0) = "S__"

        Grid.TextMatrix(5, 1) = "Reg. No"
        Grid.TextMatrix(2, 1) = 6
        Grid.TextMatrix(4, 1) = "S__"

        Grid.TextMatrix(5, 2) = "Student Name"
        Grid.TextMatrix(2, 2) = 15
        Grid.TextMatrix(4, 2) = "S__"

        Grid.TextMatrix(5, 3) = "Father Name"
        Grid.TextMatrix(2, 3) = 15
        Grid.TextMatrix(4, 3) = "S__"

        Grid.TextMatrix(5, 4) = "Gender"
        Grid.TextMatrix(2, 4) = 6
        Grid.TextMatrix(4, 4) = "S__"

        Grid.TextMatrix(5, 5) = "Course"
        Grid.TextMatrix(2, 5) = 10
        Grid.TextMatrix(4, 5) = "S__"

        Grid.TextMatrix(5, 6) = "Fee Heads->"
        Grid.TextMatrix(2, 6) = 15
        Grid.TextMatrix(4, 6) = "S__"

        ' Seq_No is only used when a specific part, not "All", is selected.
        Seq_No = GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text)

        ' The GroupSeqNo, Sequence_No order decides the left-to-right order of the fee head
        ' columns.
        cmd = New OleDbCommand("Select FH_Code,GroupTitle From P_FH_InVoucher Where V_Type=" & byteV_Type & " And SessionCode=? Order By GroupSeqNo,Sequence_No", Cn)
        cmd.Parameters.Add(New OleDbParameter("@SessionCode", CByte(cmbSessionCode.Text)))
        dtRd = cmd.ExecuteReader
        While dtRd.Read
            ' Each fee head adds one column, so the first fee head lands in column 7.
            Grid.Cols = Grid.Cols + 1

            'Fill Fee Head
            Grid.TextMatrix(0, Grid.Cols - 1) = dtRd.GetString(0)
            Grid.TextMatrix(1, Grid.Cols - 1) = "Y"
            Grid.TextMatrix(2, Grid.Cols - 1) = 6
            Grid.TextMatrix(3, Grid.Cols - 1) = dtRd.GetString(1)
            Grid.TextMatrix(4, Grid.Cols - 1) = ""
            Grid.TextMatrix(5, Grid.Cols - 1) = GetFH_DescToFH_Code(dtRd.GetString(0))
        End While
        cmd = Nothing
        dtRd = Nothing

        'Fill Total Column
        Grid.Cols = Grid.Cols + 1
        ' Row 0 of the total column holds "__TOT__" instead of a fee head code.
        Grid.TextMatrix(0, Grid.Cols - 1) = "__TOT__"
        Grid.TextMatrix(1, Grid.Cols - 1) = "Y"
        Grid.TextMatrix(2, Grid.Cols - 1) = 7
        Grid.TextMatrix(3, Grid.Cols - 1) = ""
        Grid.TextMatrix(4, Grid.Cols - 1) = ""
        Grid.TextMatrix(5, Grid.Cols - 1) = "TOTAL "

        Dim Srn As Integer = 1
        Dim Cname, CondStr As String
        Cname = ""
        CondStr = ""
        ' Cname first holds only the course and part filter, then is reused below for the whole
        ' query text.
        If Trim(cmbCourseCode.Text) <> "All" Then
            If Trim(cmbPart.Text) <> "All" Then
                Cname = " And CourseCode=? And Part_Seq_No=" & Seq_No & " "
            Else
                Cname = " And CourseCode=? "
            End If
        End If

        If chkContinue.Checked = True Or chkLeft.Checked = True Or chkFail.Checked = True Or chkComplete.Checked = True Then
            ' The dummy 'a' lets every checked status be appended with a leading comma; with
            ' Continue and Fail checked the text becomes " And Status In('a','Continue','Fail') ".
            ' With no box checked there is no status filter.
            CondStr = " And Status In('a'"
            If chkContinue.Checked = True Then
                CondStr = CondStr & ",'Continue'"
            End If
            If chkLeft.Checked = True Then
                CondStr = CondStr & ",'Left'"
            End If
            If chkFail.Checked = True Then
                CondStr = CondStr & ",'Fail'"
            End If
            If chkComplete.Checked = True Then
                CondStr = CondStr & ",'Complete'"
            End If
            CondStr = CondStr & ") "
        End If

        ' The ? markers are positional: session, category and then course, which must match the
        ' order the parameters are added below.
        Cname = "Select P_Student.Registration_No,StudentName,FatherName,Gender,CourseCode,Part_Seq_No " & _
        "From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=? And Category=? " & CondStr & Cname

        cmd = New OleDbCommand(Cname, Cn)
        cmd.Parameters.Add(New OleDbParameter("@SessionCode", CByte(cmbSessionCode.Text)))
        cmd.Parameters.Add(New OleDbParameter("@Category", Trim(cmbCategory.Text)))
        ' The course parameter is added only when the course filter and its ? are in the query.
        If Trim(cmbCourseCode.Text) <> "All" Then
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        End If
        dtRd = cmd.ExecuteReader
        While dtRd.Read
            ' Per student the actual row comes first, then deposited, then difference; for the
            ' first student these are rows 6, 7 and 8.
            Grid.Rows = Grid.Rows + 1
            Grid.TextMatrix(Grid.Rows - 1, 0) = Srn
            Grid.TextMatrix(Grid.Rows - 1, 1) = dtRd.GetInt64(0)
            Grid.TextMatrix(Grid.Rows - 1, 2) = Trim(dtRd.GetString(1))
            Grid.TextMatrix(Grid.Rows - 1, 3) = Trim(dtRd.GetString(2))
            Grid.TextMatrix(Grid.Rows - 1, 4) = Trim(dtRd.GetString(3))
            ' The course column joins the course code and the part sequence number with a hyphen.
            Grid.TextMatrix(Grid.Rows - 1, 5) = Trim(dtRd.GetString(4)) & "-" & Trim(dtRd.GetByte(5)) & ""

            Grid.TextMatrix(Grid.Rows - 1, 6) = "Actual Amt.->"
            Grid.Rows = Grid.Rows + 1
            Grid.TextMatrix(Grid.Rows - 1, 6) = "Deposited Amt.->"
            Grid.Rows = Grid.Rows + 1
            Grid.TextMatrix(Grid.Rows - 1, 6) = "Difference Amt.->"


            Dim Amt, Deposit As Double

            ColCount = 7
            Dim ColumnTotal As Double = 0
            Dim ColumnDepositTotal As Double = 0
            ' Walks fee head columns only, stopping before the total column; with 3 fee heads Cols
            ' is 11, the loop covers 7 to 9 and ColCount ends at 10, the total column.
            Do While Not ColCount >= Grid.Cols - 1
                ' The last installment depends only on session, course, part and voucher type, so
                ' it has the same value for every column of a row.
                Dim InsNo As Byte = GetLastInstallmentNo(cmbSessionCode.Text, dtRd.GetString(4), dtRd.GetByte(5), byteV_Type)
                ' Passes 1 and InsNo together with the fee head code from row 0 and the comparison
                ' category from cmbCategoryWith.
                Amt = GetFixedAmountOfStudent(dtRd.GetInt64(0), cmbSessionCode.Text, byteV_Type, 1, InsNo, Grid.TextMatrix(0, ColCount), cmbCategoryWith.Text)
                Deposit = GetPaidAmountOnFH(dtRd.GetInt64(0), dtRd.GetByte(5), 1, InsNo, byteV_Type, Grid.TextMatrix(0, ColCount), 0)
                ' Grid.Rows - 1 is the difference row just added, so the deposited and actual rows
                ' sit one and two rows above it.
                Grid.TextMatrix(Grid.Rows - 1, ColCount) = FormatNum(Amt - Deposit, 2)
                Grid.TextMatrix(Grid.Rows - 2, ColCount) = FormatNum(Deposit, 2)
                Grid.TextMatrix(Grid.Rows - 3, ColCount) = FormatNum(Amt, 2)
                ColumnTotal += Amt
                ColumnDepositTotal += Deposit
                ColCount += 1

            Loop
            Grid.TextMatrix(Grid.Rows - 1, ColCount) = FormatNum(ColumnTotal - ColumnDepositTotal, 2)
            Grid.TextMatrix(Grid.Rows - 2, ColCount) = FormatNum(ColumnDepositTotal, 2)
            Grid.TextMatrix(Grid.Rows - 3, ColCount) = FormatNum(ColumnTotal, 2)
            Srn = Srn + 1
        End While

        ' Six rows means only the caption and data rows exist and no student was found.
        If Grid.Rows <= 6 Then
            MsgBox("No any records founds for " & Trim(cmbCategory.Text) & ".", MsgBoxStyle.Critical)
            cmbCategory.Focus()
            Cn.Close()
            Exit Sub
        End If

        'Calculate Coluymn Total
        Grid.Rows = Grid.Rows + 1
        Grid.TextMatrix(Grid.Rows - 1, 6) = "Tot.Diff. Amt.->"
        ' The totals row is added before summing so CalculateColumnTotal can write into Grid.Rows
        ' - 1.
        CalculateColumnTotal()
        cmd = Nothing
        dtRd = Nothing
        Cn.Close()
    End Sub

    ''' <summary>
    ''' Sums only the difference rows: the first is row 8 and each student adds 3. With two
    ''' students, rows 6 to 11 are data, row 12 is the totals row, Rows is 13 and rows 8 and 11 are
    ''' added.
    ''' </summary>
    Private Sub CalculateColumnTotal()
        Dim ColumnTotal As Double = 0
        ' Columns are summed from 7, the first fee head, up to and including the total column.
        For ColCount = 7 To Grid.Cols - 1
            ColumnTotal = 0
            For RowCount = 8 To Grid.Rows - 2 Step 3
                ColumnTotal = ColumnTotal + DeformatNum(Grid.TextMatrix(RowCount, ColCount))
            Next
            Grid.TextMatrix(Grid.Rows - 1, ColCount) = FormatNum(ColumnTotal, 2)
        Next
    End Sub

    ''' <summary>
    ''' Starts a new Excel instance with one workbook, writes two merged title rows, copies the grid
    ''' from its caption row on, then formats and shows the sheet.
    ''' </summary>
    Private Sub SendInExcel()
        Dim xlApp As New Excel.Application
        Dim xlWbk As Excel.Workbook
        Dim xlWst As Excel.Worksheet

        xlApp.Caption = "List of Students"
        xlApp.Workbooks.Add()


        'Merge the first Row
        xlApp.Cells.Range("A1:H1").Merge()
        xlApp.Cells.Range("A1").Value = "Students List of Category " & Trim(cmbCategory.Text) & " With Their Difference Amount In Session: " & Trim(lblSessionDesc.Text) & ""
        xlApp.Cells.Range("A1:H1").Font.Size = 12
        xlApp.Cells.Range("A1:H1").Font.Bold = True
        xlApp.Cells.Range("A1:H1").HorizontalAlignment = 3


        'Merge the second Row
        xlApp.Cells.Range("A2:H2").Merge()
        xlApp.Cells.Range("A2").Value = "Course :" & Trim(cmbCourseCode.Text) & "-" & Trim(cmbPart.Text)
        xlApp.Cells.Range("A2:H2").Font.Size = 12
        xlApp.Cells.Range("A2:H2").Font.Bold = True
        xlApp.Cells.Range("A2:H2").HorizontalAlignment = 3

        Dim iCount As Integer
        Dim j As Integer = 3
        ' Starting at row 5 leaves the data rows 0 to 4 out of the sheet, so the captions become
        ' sheet row 3.
        For i = 5 To Grid.Rows - 1 Step 1
            Dim xx = 0
            ' The column counter starts at 65 and increases by one per grid column; ExcelCol turns
            ' it into the column letter used in the cell address.
            iCount = 65
            Do While xx < Grid.Cols
                xlApp.Cells.Range(Trim(ExcelCol(iCount)) & Trim(j)).Value = Trim(Grid.TextMatrix(i, xx))
                ' Each cell gets its grid column's width from row 2, so fee head columns are 6
                ' wide and the total column 7.
                xlApp.Cells.Range(Trim(ExcelCol(iCount)) & Trim(j)).ColumnWidth = Trim(Grid.TextMatrix(2, xx))
                iCount += 1
                xx = xx + 1
            Loop
            j = j + 1
        Next
        ' After the loop the counter is one past the last written column, so it is stepped back to
        ' address the last one.
        iCount -= 1
        xlApp.Cells.Range("A3:" & Trim(ExcelCol(iCount)) & "3").Font.Bold = True
        ' Column H matches grid column 7, so only the fee head and total captions are turned
        ' vertical.
        xlApp.Cells.Range("H3:" & Trim(ExcelCol(iCount)) & "3").Orientation = 90
        ' Borders and the small font cover everything from the caption row to the last written
        ' row, j - 1.
        xlApp.Cells.Range("A3:" & Trim(ExcelCol(iCount)) & Trim(j - 1)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
        xlApp.Cells.Range("A3:" & Trim(ExcelCol(iCount)) & Trim(j - 1)).Font.Size = 8
        ' The workbook is shown and left open for the user; it is never saved here.
        xlApp.Visible = True
    End Sub

    ''' <summary>
    ''' Both the student category and the comparison category must be chosen before anything is
    ''' built.
    ''' </summary>
    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        If Trim(cmbCategory.Text) = "" Then
            MsgBox("Category Should Not Be Blank.", MsgBoxStyle.Critical)
            cmbCategory.Focus()
            Exit Sub
        End If
        If Trim(cmbCategoryWith.Text) = "" Then
            MsgBox("Category Should Not Be Blank.", MsgBoxStyle.Critical)
            cmbCategoryWith.Focus()
            Exit Sub
        End If
        ' Re-read so a voucher changed after load is the one used by SetGrid.
        byteV_Type = GetVoucherTypeCodeToName(cmbVoucher.Text)
        ' The wait window covers both the grid build and the Excel export.
        ShowWaitWindow()
        SetGrid()
        SendInExcel()
        HideWaitWindow()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub

End Class
