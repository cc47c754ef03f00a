' Builds a monthly attendance register for one course, part and section and prints it as a ruled
' table. `SetGrid` loads the students into a hidden `Grid` that holds layout metadata and one
' column per day of the month. It then calls `FillGrid`, which marks each day `P` or `A` and
' computes the totals and percentage. The preview and print buttons call `PrintReport` to reset
' the print state and read scale settings before showing the dialog. `PD_PrintPage` then lays out
' pages from the grid, using form-level fields to carry the current row and flags from one page to
' the next.
Imports ADODB
Imports System.Data.OleDb
Imports CommonLibrary
Imports DatabaseLibrary
Imports IntactPrinting
Imports System.Drawing.Printing

Public Class frmAttendanceRegister
    ''' <summary>
    ''' `Perm.Print` must be "Y" for `PrintReport` and `PD_PrintPage` to produce output.
    ''' </summary>
    Private Perm As New PermissionOnCCC(1061)
    ''' <summary>
    ''' Set when a part is chosen and used as the `Part_Seq_No` query parameter. It is reset to 0
    ''' whenever the course changes.
    ''' </summary>
    Dim PartSeqNo As Byte
    Dim prnObj As New PrintReport
    Dim Page As Long
    Dim MyFont, MyTempFont As Font
    ''' <summary>
    ''' Page-state flags. `PrintReport` sets the header flags to True. `PD_PrintPage` clears them as
    ''' each header is drawn and sets them again for the next page or the next print run.
    ''' </summary>
    Dim IsReportHeader As Boolean
    Dim IsPageHeader As Boolean
    Dim IsReportFooter As Boolean
    Dim IsPageFooter As Boolean
    Dim LinePerPage As Single
    Dim YCo_ordinate As Single
    Dim LeftMarg As Single
    Dim RightMarg As Single
    Dim HeightOfNextLine As Single
    Dim LeftAline As New StringFormat
    Dim CenterAline As New StringFormat
    Dim RightAline As New StringFormat
    ''' <summary>
    ''' `PD_PrintPage` only draws when this is 1. It is forced back to 1 whenever that method
    ''' finishes without a page break.
    ''' </summary>
    Dim RepSection As Byte
    Dim strCond As String
    Dim strFixCond As String
    Dim AligmentPara As Byte
    ''' <summary>
    ''' Divisor from the print setup that turns the grid's stored column widths (row 2) into print
    ''' widths. For example, a width of 2500 with a ratio of 10 prints as 250 plus a 5-unit gap.
    ''' </summary>
    Dim PrnPixelRatioX As Byte
    Dim NormalFontSize As Integer 'variable to hold normal fontsize
    Dim strPayRuleId As String

    ''' <summary>
    ''' `VLine_Y1` and `VLine_Y2` are the top and bottom of the current band of column rules.
    ''' `VLine_X` walks across the column edges, and `VLine_XL` is the table's right edge, computed
    ''' once per print run.
    ''' </summary>
    Dim VLine_Y1, VLine_Y2 As Single
    Dim VLine_X, VLine_XL As Single
    ''' <summary>
    ''' Current grid row and column while printing. `iRR` survives between `PrintPage` calls so that
    ''' the next page resumes at the first unprinted row.
    ''' </summary>
    Dim iRR, iCC As Integer


    ''' <summary>
    ''' Fills the course list with active course codes only. Parts, course name and students are
    ''' loaded later from the user's selections.
    ''' </summary>
    Private Sub frmAttendanceRegister_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim myCommand As OleDbCommand
        Dim myConnection As New OleDbConnection
        Dim myReader As OleDbDataReader
        myConnection.ConnectionString = ConString
        myConnection.Open()
        'Set the MDI this form.
        MdiParent = MDIParent1


        'Fill the course combo
        myCommand = New OleDbCommand("Select CourseCode From P_Course Where Active='Y'", myConnection)
        myReader = myCommand.ExecuteReader
        While myReader.Read = True
            cmbCourseCode.Items.Add(Trim(myReader.GetString(0)))
        End While

        'Assign vode to avoid memory leakage
        myCommand = Nothing
        myReader = Nothing
        ' The grid is never displayed. It serves only as an in-memory table that `PD_PrintPage`
        ' reads.
        Grid.Visible = False 'Make grid invisible...

        myConnection.Close()
    End Sub

    ''' <summary>
    ''' Escape closes the form, and Enter is turned into Tab so that it moves focus to the next
    ''' control.
    ''' </summary>
    Private Sub frmAttendanceRegister_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = vbKeyEscape Then
            ExitPoint()
        ElseIf KeyAscii = vbKeyReturn Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Upper-cases the section before it is used as the `PartSection` parameter in the student and
    ''' attendance queries.
    ''' </summary>
    Private Sub txtSection_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSection.LostFocus
        txtSection.Text = UCase(txtSection.Text)
    End Sub

    ''' <summary>
    ''' Shows the selected course's description and reloads the part list for that course.
    ''' </summary>
    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        'Filling combo fo part As per the selection of the course code.
        Dim myConnection As New OleDbConnection
        Dim myCommand As OleDbCommand
        Dim myReader As OleDbDataReader
        myConnection.ConnectionString = ConString
        myConnection.Open()

        'Select course name as per the coursecode and fill it in the txtCoursename
        myCommand = New OleDbCommand("Select Course_Desc From P_Course Where CourseCode=?", myConnection)
        ' OleDb binds `?` placeholders by position, so parameters must be added in placeholder
        ' order. The parameter name is not used for matching.
        myCommand.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        txtCourseName.Text = Trim(myCommand.ExecuteScalar)


        'Fill The Combo of part as per the course selected in combo coursecode.
        myCommand = Nothing
        myCommand = New OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", myConnection)
        myCommand.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        myReader = myCommand.ExecuteReader
        cmbPart.Items.Clear()
        ' Clears the previous part's sequence number so that a part from the old course cannot be
        ' used with the new course.
        PartSeqNo = 0

        While myReader.Read = True
            cmbPart.Items.Add(Trim(myReader.GetString(0)))
        End While
        'Assign vode to avoid memory leakage
        myCommand = Nothing
        myReader = Nothing
        myConnection.Close()
    End Sub

    ''' <summary>
    ''' Looks up the sequence number for the chosen course and part. `SetGrid` and `FillGrid` filter
    ''' on that number, not on the part text.
    ''' </summary>
    Private Sub cmbPart_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPart.SelectedValueChanged
        'Set the partsequence no  PartSeqNo 
        PartSeqNo = GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text)
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub

    ''' <summary>
    ''' Called once per printed page. The first call of a run sets up fonts, margins and the table
    ''' width. Every page then gets a title block, a ruled column heading and as many ruled student
    ''' rows as fit, continuing from the row where the previous page stopped.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        If RepSection = 1 Then
            ' If this check fails, the method exits before the state reset at the end, so the
            ' flags keep their current values.
            If Perm.Print <> "Y" Then
                MsgBox("You are not authorised to print(show) Attendance Register.", MsgBoxStyle.Information)
                Exit Sub
            End If
            If IsReportHeader = True Then
                'Set height of next line and reset Y-coordinate
                MyFont = Nothing
                MyFont = New Font("Verdana", NormalFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
                HeightOfNextLine = MyFont.GetHeight(e.Graphics)
                YCo_ordinate = e.MarginBounds.Top
                '-- Set Left Margine
                LeftMarg = e.MarginBounds.Left
                '********SET PAGE NUMBER
                Page = 1

                '**********PRINT REPORT HEDER
                iRR = Grid.FixedRows
                ' Columns are scanned from `FixedCols - 1`. Each column with a positive width in
                ' row 2 adds its print width plus 5. After the loop, 3 more is added so the right
                ' border sits level with the inner column rules.
                iCC = Grid.FixedCols - 1


                VLine_XL = LeftMarg
                Do While iCC < Grid.Cols
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        VLine_XL = VLine_XL + Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                    End If
                    iCC = iCC + 1
                Loop
                VLine_XL = VLine_XL + 3
                IsReportHeader = False
            End If

            ' Runs on the first page and again after every page break, because the break sets
            ' `IsPageHeader` back to True.
            If IsPageHeader = True Then
                MyTempFont = Nothing
                MyTempFont = New Font("Verdana", NormalFontSize + 8, FontStyle.Bold, GraphicsUnit.Pixel)

                'Print Session Name
                e.Graphics.DrawString("Session:" & G__CUR_FINYEARDESC, MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
                'Print heading of the report
                e.Graphics.DrawString("Attendance Register", MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                MyTempFont = Nothing
                MyTempFont = New Font("Verdana", NormalFontSize + 4, FontStyle.Bold, GraphicsUnit.Pixel)
                'Print Company Name
                e.Graphics.DrawString(Trim(G__COMPANYNAME) & ", " & Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
                'Print Month 
                e.Graphics.DrawString("MONTH : " & Format(dtDate.Value, "MMMM-yyyy"), MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), LeftAline)

                'Print Course Code/Name Part and section
                e.Graphics.DrawString(Trim(txtCourseName.Text) & " " & Trim(cmbPart.Text) & " Section : " & Trim(txtSection.Text), MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, e.MarginBounds.Width, MyTempFont.GetHeight(e.Graphics)), RightAline)

                ' The month and the course/part/section text share one baseline, left- and
                ' right-aligned, so Y is advanced only once for both.
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
                '************************ CREATE VERTICAL LINE FOR THE REPORT
                MyTempFont = Nothing
                MyTempFont = New Font("Verdana", NormalFontSize + 2, FontStyle.Bold, GraphicsUnit.Pixel)
                VLine_Y1 = YCo_ordinate
                ' Top rule of the table. `VLine_Y1` marks where the heading's vertical rules
                ' start.
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                YCo_ordinate += MyTempFont.GetHeight(e.Graphics)

                '********** PRINT HEADING
                prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)
                iCC = Grid.FixedCols - 1

                ' Column alignment comes from the first letter of the row-4 code: "S" gives 1, "M"
                ' gives 2, and anything else gives 3. `SetGrid` stores "S" for the name columns,
                ' "M" for the day columns and "N" for the others.
                Do While iCC < Grid.Cols
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        If Mid(Grid.TextMatrix(4, iCC), 1, 1) = "S" Then
                            AligmentPara = 1
                        ElseIf Mid(Grid.TextMatrix(4, iCC), 1, 1) = "M" Then
                            AligmentPara = 2
                        Else
                            AligmentPara = 3
                        End If

                        ' Heading text is read from row `FixedRows - 1`, and only columns with a
                        ' positive width are printed.
                        prnObj.PrintField(e, Trim(Grid.TextMatrix(Grid.FixedRows - 1, iCC)), Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, AligmentPara, MyTempFont, Brushes.Black)
                    End If
                    iCC = iCC + 1
                Loop
                prnObj.NewLine(20)
                'VERTICAL LINE CODE IS ABOUT TO WRITTEN
                iCC = Grid.FixedCols - 1
                VLine_X = LeftMarg
                VLine_Y2 = prnObj.CurLine
                ' Vertical rules run from the table's top rule down to the line below the
                ' headings, starting at the left margin.
                e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)

                ' The loop stops one column short. The last column's right edge coincides with
                ' `VLine_XL`, which is drawn separately below.
                Do While iCC < Grid.Cols - 1
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        VLine_X = VLine_X + Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                        e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)
                    End If
                    iCC = iCC + 1
                Loop

                e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)
                ' The next band of vertical rules starts where this one ended, so the rules join
                ' up across rows.
                VLine_Y1 = VLine_Y2

                YCo_ordinate = prnObj.CurLine
                e.Graphics.DrawLine(Pens.Black, LeftMarg, YCo_ordinate, VLine_XL, YCo_ordinate)
                ' Detail printing starts one normal-font line below the heading's bottom rule. The
                ' detail rules still start at `VLine_Y1`, so the first row's rules close the gap.
                YCo_ordinate += MyFont.GetHeight(e.Graphics)

                IsPageHeader = False
            End If


            prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)
            ' Prints from `iRR` to the end of the grid. On the first page `iRR` is `FixedRows`,
            ' and after a page break it is the next unprinted row.
            Do While iRR < Grid.Rows
                MyFont = Nothing
                MyFont = New Font("Verdana", NormalFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
                iCC = Grid.FixedCols - 1
                Do While iCC < Grid.Cols
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        If Mid(Grid.TextMatrix(4, iCC), 1, 1) = "S" Then
                            AligmentPara = 1
                        ElseIf Mid(Grid.TextMatrix(4, iCC), 1, 1) = "M" Then
                            AligmentPara = 2
                        Else
                            AligmentPara = 3
                        End If

                        prnObj.PrintField(e, Trim(Grid.TextMatrix(iRR, iCC)), Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX), 5, AligmentPara, MyFont, Brushes.Black)
                    End If
                    iCC = iCC + 1
                Loop
                prnObj.NewLine(20)

                ''''''''''' VERDICLE LINE CODE
                iCC = Grid.FixedCols - 1
                VLine_X = LeftMarg
                ' Each row's rules end 10 above the current print line, and the row's horizontal
                ' rule is drawn at that same height.
                VLine_Y2 = prnObj.CurLine - 10
                e.Graphics.DrawLine(Pens.Black, VLine_X, VLine_Y1, VLine_X, VLine_Y2)

                Do While iCC < Grid.Cols - 1
                    If Val(Grid.TextMatrix(2, iCC)) > 0 Then
                        VLine_X = VLine_X + Val(Trim(Grid.TextMatrix(2, iCC)) / PrnPixelRatioX) + 5
                        e.Graphics.DrawLine(Pens.Black, VLine_X + 3, VLine_Y1, VLine_X + 3, VLine_Y2)
                    End If
                    iCC = iCC + 1
                Loop

                e.Graphics.DrawLine(Pens.Black, VLine_XL, VLine_Y1, VLine_XL, VLine_Y2)
                VLine_Y1 = VLine_Y2

                ''''''HORIZONTAL LINE CODE
                e.Graphics.DrawLine(Pens.Black, LeftMarg, VLine_Y2, VLine_XL, VLine_Y2)

                YCo_ordinate = prnObj.CurLine

                ' If another line would cross the bottom margin, more pages are requested and the
                ' row index is advanced. The method returns early so that the end-of-method reset
                ' is skipped and the state carries into the next `PrintPage` call.
                If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                    IsPageHeader = True
                    e.HasMorePages = True
                    YCo_ordinate = e.MarginBounds.Top  'setting to Top of the next print page
                    iRR = iRR + 1
                    Page = Page + 1
                    Exit Sub
                End If
                iRR = iRR + 1

            Loop

            MyTempFont = Nothing
            MyTempFont = New Font("Verdana", NormalFontSize, FontStyle.Bold, GraphicsUnit.Pixel)
            MyTempFont = Nothing
            YCo_ordinate = prnObj.CurLine

            ' Reached only after the last row. `HasMorePages` stays False, which ends the print
            ' job.
            IsReportHeader = True
            IsPageHeader = True
            RepSection = 2
        End If
        ' Restores the start-of-report state so that a later preview or print of the same form
        ' starts from the first page.
        IsReportHeader = True
        IsPageHeader = True
        RepSection = 1
    End Sub
    ''' <summary>
    ''' Rebuilds the grid for the selected month. Rows 0-5 hold column metadata (flag in row 1,
    ''' width in row 2, alignment code in row 4, caption in row 5). Students follow from row 6, then
    ''' two totals rows.
    ''' </summary>
    Private Sub SetGrid()
        Dim lngRow As Long
        Dim myConnection As OleDbConnection
        Dim myCommand As OleDbCommand
        Dim myReader As OleDbDataReader
        myConnection = New OleDbConnection
        myConnection.ConnectionString = ConString
        myConnection.Open()

        'Set the attributes of the grid.
        Grid.Clear()
        ' Columns 0-3 are fixed student columns. Column 4 is where the day columns start, and each
        ' one adds a spare column ahead of the next write.
        Grid.Cols = 5
        Grid.Rows = 6

        'Set Sr. No as first column.
        Grid.TextMatrix(5, 0) = "Sr.No."
        Grid.TextMatrix(1, 0) = "N"
        Grid.TextMatrix(2, 0) = 500
        Grid.TextMatrix(4, 0) = "N__"

        Grid.TextMatrix(5, 1) = "Reg. No."
        Grid.TextMatrix(1, 1) = "N"
        Grid.TextMatrix(2, 1) = 1000
        Grid.TextMatrix(4, 1) = "N__"

        Grid.TextMatrix(5, 2) = "Student Name"
        Grid.TextMatrix(1, 2) = "N"
        Grid.TextMatrix(2, 2) = 2500
        Grid.TextMatrix(4, 2) = "S__"

        Grid.TextMatrix(5, 3) = "Father Name"
        Grid.TextMatrix(1, 3) = "N"
        Grid.TextMatrix(2, 3) = 2500
        Grid.TextMatrix(4, 3) = "S__"
        Dim i As Long
        Dim dtTemp As Date
        i = 4
        dtTemp = New Date(dtDate.Value.Year, dtDate.Value.Month, 1)
        ' Adds one column per day, stopping when the date rolls into the next month. For a 30-day
        ' month, days fill columns 4-33, TOT(P) goes in 34, TOT(A) in 35 and P(%) in 36, for 37
        ' columns in all.
        Do
            Grid.TextMatrix(5, i) = dtTemp.Day
            Grid.TextMatrix(1, i) = "Y"
            Grid.TextMatrix(2, i) = 360
            Grid.TextMatrix(4, i) = "M__"
            '==Increase col after every loop.....
            Grid.Cols = Grid.Cols + 1
            i = i + 1
            dtTemp = dtTemp.AddDays(1)
        Loop Until dtTemp.Day = 1

        Grid.TextMatrix(5, i) = "TOT(P)"
        Grid.TextMatrix(1, i) = "Y"
        Grid.TextMatrix(2, i) = 500
        Grid.TextMatrix(4, i) = "N__"

        Grid.Cols = Grid.Cols + 1
        i = i + 1
        Grid.TextMatrix(5, i) = "TOT(A)"
        Grid.TextMatrix(1, i) = "Y"
        Grid.TextMatrix(2, i) = 500
        Grid.TextMatrix(4, i) = "N__"

        Grid.Cols = Grid.Cols + 1
        i = i + 1
        Grid.TextMatrix(5, i) = "P(%)"
        Grid.TextMatrix(1, i) = "Y"
        Grid.TextMatrix(2, i) = 1000
        Grid.TextMatrix(4, i) = "N__"


        ' Sorts by registration number or by student name. With the female-first box checked, rows
        ' are grouped by gender first.
        Dim strTemp As String
        If chkFemaleFirst.Checked = True Then
            strTemp = " Order By Gender,"
        Else
            strTemp = " Order By "
        End If
        If rdbReg.Checked = True Then
            strTemp = Trim(strTemp) & " P_Student.Registration_No"
        Else
            strTemp = Trim(strTemp) & " StudentName"
        End If

        ' Only students with status `Continue` in the current session, course, part and section
        ' are listed.
        myCommand = New OleDbCommand("Select P_Student.Registration_No,StudentName,FatherName From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=? And CourseCode=? And Part_Seq_No=? And PartSection=? And Status='Continue'" & strTemp, myConnection)


        myCommand.Parameters.Add(New OleDbParameter("@SessionCode", G__CUR_SESSIONCODE))
        myCommand.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        myCommand.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
        myCommand.Parameters.Add(New OleDbParameter("@PartSection", Trim(txtSection.Text)))
        myReader = myCommand.ExecuteReader
        Try
        Do While myReader.Read
            Grid.Rows = Grid.Rows + 1
            ' The serial number is the row index minus the 6 metadata rows, so the first student
            ' is 1.
            Grid.TextMatrix(Grid.Rows - 1, 0) = Grid.Rows - 6
            Grid.TextMatrix(Grid.Rows - 1, 1) = myReader.GetInt64(0)
            Grid.TextMatrix(Grid.Rows - 1, 2) = myReader.GetString(1)
            Grid.TextMatrix(Grid.Rows - 1, 3) = myReader.GetString(2)
        Loop
        Finally
            myReader.Close()
            myConnection.Close()
        End Try
        'Assign null value to call garbage collector
        myCommand = Nothing
        myReader = Nothing
        ' With no students, the grid still gets its two totals rows and is still filled and passed
        ' on.
        If Grid.Rows <= 6 Then
            MsgBox("No any Students within selected course.", MsgBoxStyle.Critical)
        End If

        'Insert 2 rows for total present and absent number.
        Grid.Rows = Grid.Rows + 2
        Grid.TextMatrix(Grid.Rows - 2, 2) = "Total Present :->"
        Grid.TextMatrix(Grid.Rows - 1, 2) = "Total Absent  :->"

        myConnection.Close()
        'Fill the grid with value of students presents or absent
        FillGrid()
    End Sub
    ''' <summary>
    ''' For each day of the month, marks every listed student present or absent, if that day has any
    ''' attendance entry for the class. It then counts each student's marks into the `TOT(P)`,
    ''' `TOT(A)` and `P(%)` columns.
    ''' </summary>
    Private Sub FillGrid()
        'va = Validating
        Dim VaAttndEntryCount As Integer
        Dim lngRow, lngCol As Long
        Dim lngPresent, lngAbsent As Long
        Dim myConnection As OleDbConnection
        Dim myCommand As OleDbCommand

        myConnection = New OleDbConnection
        myConnection.ConnectionString = ConString
        myConnection.Open()

        'set the starting column of grid and date of 1st of month.
        lngCol = 4
        Dim dtTemp As Date
        dtTemp = New Date(dtDate.Value.Year, dtDate.Value.Month, 1)
        Do

            'Check the validity of establishing the grid. that is atleast for 1st column.
            myCommand = New OleDbCommand("Select Count(*) From P_DailyAttendanceEntry Where  AttendanceDate=? And RegNo In( Select P_Student.Registration_No From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=? And CourseCode=? And Part_Seq_No=? And PartSection=? And Status='Continue')", myConnection)

            ' The date is passed as a "dd-MMM-yyyy" string rather than a Date value.
            myCommand.Parameters.Add(New OleDbParameter("@AttendanceDate", Format(dtTemp, "dd-MMM-yyyy")))
            myCommand.Parameters.Add(New OleDbParameter("@SessionCode", G__CUR_SESSIONCODE))
            myCommand.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            myCommand.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
            myCommand.Parameters.Add(New OleDbParameter("@PartSection", Trim(txtSection.Text)))
            VaAttndEntryCount = myCommand.ExecuteScalar
            myCommand.Dispose()
            ' A day with no entries for the class stays blank for every student. Its totals cells
            ' are also left empty, and it counts neither as present nor as absent.
            If VaAttndEntryCount > 0 Then
                lngPresent = 0
                lngAbsent = 0
                'Fill the value in cell of row specifying the date.
                For lngRow = 6 To Grid.Rows - 3
                    If IsStudentPresent(CLng(Grid.TextMatrix(lngRow, 1)), dtTemp) = True Then
                        Grid.TextMatrix(lngRow, lngCol) = "P"
                        lngPresent = lngPresent + 1
                    Else
                        Grid.TextMatrix(lngRow, lngCol) = "A"
                        lngAbsent = lngAbsent + 1
                    End If
                Next
                Grid.TextMatrix(Grid.Rows - 2, lngCol) = lngPresent
                Grid.TextMatrix(Grid.Rows - 1, lngCol) = lngAbsent
            End If

            'Increase the column number and date
            lngCol = lngCol + 1
            dtTemp = dtTemp.AddDays(1)
        Loop Until dtTemp.Day = 1

        'Fill the precent cell with percentage
        For lngRow = 6 To Grid.Rows - 3
            lngPresent = 0
            lngAbsent = 0
            ' `Cols - 4` is the last day column, because the final three columns are `TOT(P)`,
            ' `TOT(A)` and `P(%)`.
            For lngCol = 4 To Grid.Cols - 4
                If Trim(Grid.TextMatrix(lngRow, lngCol)) = "P" Then
                    lngPresent = lngPresent + 1
                End If
                If Trim(Grid.TextMatrix(lngRow, lngCol)) = "A" Then
                    lngAbsent = lngAbsent + 1
                End If
            Next
            Grid.TextMatrix(lngRow, Grid.Cols - 3) = lngPresent
            Grid.TextMatrix(lngRow, Grid.Cols - 2) = lngAbsent
            ' P(%) is present days over marked days, blank days excluded: 20 P and 5 A gives 2000
            ' / 25 = 80. When no day of the month has entries, both counts are 0 and the
            ' percentage is shown as 0.
            Grid.TextMatrix(lngRow, Grid.Cols - 1) = MFNum(If(lngPresent + lngAbsent > 0, (lngPresent * 100) / (lngPresent + lngAbsent), 0))
        Next

        myConnection.Close()
    End Sub

    ''' <summary>
    ''' Prepares print state only; no printing happens here. It sets the header flags and section,
    ''' reads the width ratio and base font size stored under the "AttendanceReg" setup, and sets
    ''' the alignments that `PD_PrintPage` passes to `DrawString`.
    ''' </summary>
    Private Sub PrintReport()
        If Perm.Print <> "Y" Then
            MsgBox("You are not authorised to print(show) ledger.", MsgBoxStyle.Information)
            Exit Sub
        End If
        'SET REPORT SETUP ENVIRONMENT
        'PUT '1' FOR REPORT HEADER SET UP
        'PUT '2' FOR PAGE HEADER
        'PUT '3' FOR DTLS. GRID HEDER
        IsReportHeader = True
        IsPageHeader = True
        IsReportFooter = False
        IsPageFooter = False
        'GET THE COLUMN WIDTH RATIO FROM THE SAVED TABLE
        'REFER THE TABLE NAMED P_ReportSetup FOR THE FIELDS 

        RepSection = 1

        ' Both values come from the saved report setup. `cmdSetup` edits that setup through the
        ' same "AttendanceReg" key.
        PrnPixelRatioX = GetPrintSetupEnvironment("Width_Ratio_Col", "AttendanceReg")
        NormalFontSize = GetPrintSetupEnvironment("Normal_Font_Size", "AttendanceReg")

        LeftAline.Alignment = StringAlignment.Near
        CenterAline.Alignment = StringAlignment.Center
        RightAline.Alignment = StringAlignment.Far
    End Sub

    Private Sub cmdSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        Dim k As New frmReportSetupDialog
        k.strSource = "AttendanceReg"
        k.ShowDialog()
        k = Nothing
    End Sub

    Private Sub cmdPageSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPageSetting.Click
        Dim objOFS As New IntactPrinterSetup("AttendanceReg", PD)
        objOFS.ShowPageSetupDialog()
    End Sub

    Private Sub cmdPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintPreview.Click
        ShowWaitWindow()
        SetGrid()
        HideWaitWindow()

        ' Print state is initialised only when the grid has more columns than the fixed ones and
        ' at least one row beyond the metadata.
        If Grid.Cols > 6 And Grid.Rows > 7 Then
            PrintReport()
        End If
        ' The preview dialog drives `PD`, which raises `PD_PrintPage` for each page.
        Dim objOFS As New IntactPrinterSetup("AttendanceReg", PD)
        objOFS.ShowPrintPreviewDialog()
    End Sub

    Private Sub cmdPrintReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrintReport.Click
        SetGrid()
        If Grid.Cols > 6 And Grid.Rows > 7 Then
            PrintReport()
        End If
        Dim objOFS As New IntactPrinterSetup("AttendanceReg", PD)
        objOFS.ShowPrintDialog()
    End Sub

End Class
