' Lists the students enrolled in a chosen session in a grid and prints a scholar-register sheet
' for each ticked student, either to the print document or as PNG page images. Loading fills the
' session and course lists, and choosing a course fills its parts. Show List builds a filtered
' join query and fills the grid, with every row ticked. The print button sets CardType and calls
' PrintReport, which sets fonts, column offsets and counters before the document is used. Each
' PrintPage event then resumes from the form fields iRw, iRow and Page, so those fields carry
' state from one page call to the next.
Imports System.Data.OleDb

Public Class frmScholarRegister
    ''' <summary>
    ''' Page number appended to saved PNG file names; starts at 1, rises after each saved full page
    ''' and returns to 1 when a run finishes.
    ''' </summary>
    Dim Page As Long
    Dim MyFont, LblFont, HeadFont As Font
    ''' <summary>
    ''' YCo_ordinate is the top of the current record slot: it moves down 70 for the page header and
    ''' then Hight for each printed record.
    ''' </summary>
    Dim YCo_ordinate, LeftMarg, RightMarg As Single
    Dim LeftAline As New StringFormat
    Dim CenterAline As New StringFormat
    Dim RightAline As New StringFormat
    Dim Wdth As Integer
    ''' <summary>
    ''' Hight is the height of one record slot and Gap the spacing between text lines; PrintReport
    ''' sets them to 340 and 24.
    ''' </summary>
    Dim Hight, Gap As Integer
    ''' <summary>
    ''' Grid row index being printed; it survives between PrintPage calls so the next page resumes
    ''' where the last one stopped.
    ''' </summary>
    Dim iRw As Integer
    ''' <summary>
    ''' Slot number of the next record on the current page, from 1 to 3; reaching 3 ends the page.
    ''' </summary>
    Dim iRow As Integer
    Dim iCol As Byte
    ''' <summary>
    ''' cmd1/dtRd1 are used first for the photo query and then for the student record; cmd2/dtRd2
    ''' list the parts of the student's course.
    ''' </summary>
    Dim cmd1 As OleDbCommand
    Dim dtRd1 As OleDbDataReader
    Dim cmd2 As OleDbCommand
    Dim dtRd2 As OleDbDataReader
    ''' <summary>
    ''' In file mode Gr draws into PrintBmp; otherwise Gr is the page's own graphics, so the drawing
    ''' code is the same in both modes.
    ''' </summary>
    Dim PrintBmp As Bitmap
    Dim Gr As Graphics
    Dim sf As StringFormat = StringFormat.GenericTypographic
    ''' <summary>
    ''' Horizontal offsets from LeftMarg for label, colon and value in the left column (FS1–FS3) and
    ''' the right column (FS4–FS6).
    ''' </summary>
    Dim FS1, FS2, FS3, FS4, FS5, FS6 As Single
    Dim yy As Single
    Dim SessionCode As Byte
    Dim strCond, TransPoint As String
    ''' <summary>
    ''' Only the value 3 makes PrintPage draw anything.
    ''' </summary>
    Dim CardType As Byte
    ''' <summary>
    ''' Outputs of getSudInPartsDetails: _isFound is "Yes" or "No", and the other fields are read
    ''' only when it is "Yes".
    ''' </summary>
    Dim _isFound As String
    Dim _doa As Date
    Dim _Vno As String
    Dim _Subjects As String


    ''' <summary>
    ''' Fills the session and course lists, selects the current session and sets the grid's column
    ''' widths; the connection is opened once and closed at the end.
    ''' </summary>
    Private Sub frmScholarRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim cn As New OleDbConnection With {.ConnectionString = ConString}
        Dim cmd As OleDbCommand
        Dim rd As OleDbDataReader

        cn.Open()

        MdiParent = MDIParent1

        '---Populate the combobox with the Session Code.
        cmd = New OleDbCommand("Select SessionCode From P_Session", cn)
        rd = cmd.ExecuteReader
        Do While rd.Read
            ' Session codes are read as bytes and stored as text items.
            cmbSessionCode.Items.Add(Trim(rd.GetByte(0)))
        Loop
        cmd = Nothing
        rd = Nothing

        ' The current session from the globals is selected by default, and SessionCode is kept in
        ' step with it.
        cmbSessionCode.Text = Trim(G__CUR_SESSIONCODE)
        lblSessionDesc.Text = G__CUR_SESSIONDESC
        SessionCode = G__CUR_SESSIONCODE

        '-- Populate the combobox with the Course Code.
        cmd = New OleDbCommand("Select CourseCode From P_Course", cn)
        rd = cmd.ExecuteReader
        cmbCourseCode.Items.Clear()
        Do While rd.Read
            cmbCourseCode.Items.Add(Trim(rd.GetString(0)))
        Loop
        cmd = Nothing
        rd = Nothing

        ' "All" in either list means Show List adds no condition for it.
        cmbEnrollmentType.Text = "All"
        cmbStudentType.Text = "All"

        ' Columns are tick box, registration number, course, part, student name and father name,
        ' in the order Show List fills them.
        Grid.Columns(0).Width = 50
        Grid.Columns(1).Width = 80
        Grid.Columns(2).Width = 100
        Grid.Columns(3).Width = 100
        Grid.Columns(4).Width = 200
        Grid.Columns(5).Width = 200

        cn.Close()
    End Sub

    ''' <summary>
    ''' Escape closes the form, and Enter is turned into a Tab keystroke so focus moves to the next
    ''' control.
    ''' </summary>
    Private Sub frmScholarRegister_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim key As Short = Asc(e.KeyChar)
        If key = Keys.Escape Then
            ExitPoint()
        ElseIf key = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(key) : If key = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Assigning the text to the Byte field converts it implicitly, so the selected text must be a
    ''' whole number from 0 to 255.
    ''' </summary>
    Private Sub cmbSessionCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSessionCode.SelectedValueChanged
        lblSessionDesc.Text = GetSessionDesciption(cmbSessionCode.Text)
        SessionCode = cmbSessionCode.Text
    End Sub

    ''' <summary>
    ''' Refills the part list with the parts of the chosen course; a blank course leaves the part
    ''' list as it was.
    ''' </summary>
    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim cn As New OleDbConnection With {.ConnectionString = ConString}
        Dim rd As OleDbDataReader
        Dim cmd As OleDbCommand

        cn.Open()
        If Trim(cmbCourseCode.Text) <> "" Then

            cmd = New OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", cn)
            ' OleDb matches parameters to "?" by position, so the parameter name here has no
            ' effect.
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            rd = cmd.ExecuteReader
            cmbPart.Items.Clear()
            Do While rd.Read
                cmbPart.Items.Add(Trim(rd.GetString(0)))
            Loop
        End If
        cn.Close()
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds a WHERE clause from the filled-in filters, runs the join of students with their
    ''' session enrolment, and loads the results into the grid.
    ''' </summary>
    Private Sub cmdShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowList.Click
        Dim cn As New OleDbConnection With {.ConnectionString = ConString}
        Dim cmd As OleDbCommand
        Dim rd As OleDbDataReader
        Dim rNo As Integer
        Dim strOrderby As String

        cn.Open()
        Try

        ' strCond starts as a space and each filter appends " And …", so it can follow the session
        ' condition directly and stays harmless when no filter is set.
        strCond = " "
        If Trim(txtRegNoFrom.Text) <> "" Then
            strCond = strCond & " And P_Student.Registration_No >=? "
        End If

        If Trim(txtRegNoTo.Text) <> "" Then
            strCond = strCond & " And P_Student.Registration_No<=? "
        End If

        If Trim(cmbCourseCode.Text) <> "" Then
            strCond = strCond & " And CourseCode=? "
        End If

        If Trim(cmbPart.Text) <> "" Then
            ' The part name is turned into its sequence number and embedded as a literal, so it
            ' needs no parameter.
            strCond = strCond & " And Part_Seq_No=" & GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text) & " "
        End If

        If Trim(cmbEnrollmentType.Text) <> "All" Then
            strCond = strCond & " And EnrollmentType='" & Trim(cmbEnrollmentType.Text) & "' "
        End If

        If Trim(cmbStudentType.Text) <> "All" Then
            ' "Ex-Students" selects flag 'Y'; any other choice except "All" selects 'N' or 'L'.
            If Trim(cmbStudentType.Text) = "Ex-Students" Then
                strCond = strCond & " And IsExStudent='Y' "
            Else
                strCond = strCond & " And (IsExStudent='N' or IsExStudent='L') "
            End If
        End If

        ' With neither radio button checked there is no ORDER BY, and rows come back in whatever
        ' order the database returns them.
        strOrderby = ""
        If rbRegNo.Checked Then
            strOrderby = " Order By P_Student.Registration_No "
        End If
        If rbName.Checked Then
            strOrderby = " Order By StudentName "
        End If

        cmd = New OleDbCommand("Select P_Student.Registration_No,CourseCode,Part_Seq_No,StudentName,FatherName From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=" & cmbSessionCode.Text & strCond & strOrderby, cn)
        ' Parameters are added under the same tests and in the same order as the "?" marks above.
        ' For example, From=100, To blank and Course "BA" give two placeholders and two
        ' parameters, in that order.
        If Trim(txtRegNoFrom.Text) <> "" Then
            ' CDbl fails on non-numeric text, which ends the method without changing the grid.
            cmd.Parameters.Add(New OleDbParameter("@RegNoFrom", CDbl(Trim(txtRegNoFrom.Text))))
        End If
        If Trim(txtRegNoTo.Text) <> "" Then
            cmd.Parameters.Add(New OleDbParameter("@RegNoTo", CDbl(Trim(txtRegNoTo.Text))))
        End If
        If Trim(cmbCourseCode.Text) <> "" Then
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        End If
        rd = cmd.ExecuteReader
        rNo = 0
        ' The grid is emptied first so each run shows only the new result.
        Grid.RowCount = 0
        Do While rd.Read
            Grid.Rows.Insert(rNo)
            ' Every listed student starts ticked for printing.
            Grid.Item(0, rNo).Value = True
            Grid.Item(1, rNo).Value = rd.GetInt64(0)
            Grid.Item(2, rNo).Value = rd.GetString(1)
            Grid.Item(3, rNo).Value = GetPart(rd.GetString(1), rd.GetByte(2))
            Grid.Item(4, rNo).Value = rd.GetString(3)
            Grid.Item(5, rNo).Value = rd.GetString(4)

            rNo = rNo + 1
        Loop

        Finally
            ' The connection closes even when the query or a conversion throws; the exception
            ' still reaches the caller.
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets every row's tick to match the header box; the indeterminate state counts as unticked.
    ''' </summary>
    Private Sub ChkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAll.CheckedChanged
        Dim flg As Boolean
        Dim i As Integer

        If ChkAll.CheckState = CheckState.Checked Then
            flg = True
        Else
            flg = False
        End If

        For i = 0 To Grid.RowCount - 1
            Grid.Item(0, i).Value = flg
        Next
    End Sub

    ''' <summary>
    ''' Selects the scholar-register layout and starts the print set-up.
    ''' </summary>
    Private Sub cmdIdentityCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIdentityCard.Click
        CardType = 3
        PrintReport()
    End Sub

    ''' <summary>
    ''' Called once per page; other CardType values leave the page blank.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        If CardType = 3 Then
            PD_PrintScholarReg(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Draws one page of up to three ticked students, starting at grid row iRw, and sets
    ''' HasMorePages. The main database and the image database each get a connection that opens and
    ''' closes on every call.
    ''' </summary>
    Private Sub PD_PrintScholarReg(ByRef sender As Object, ByRef e As System.Drawing.Printing.PrintPageEventArgs)

        Dim cn As New OleDbConnection With {.ConnectionString = ConString}
        Dim cni As New OleDbConnection With {.ConnectionString = OfficeSysImageConString}

        cn.Open()
        cni.Open()

        ' Each page starts at the top and left margins.
        YCo_ordinate = e.MarginBounds.Top
        LeftMarg = e.MarginBounds.Left

        ' File mode needs both a chosen path and the checkbox ticked.
        If Not (Trim(lblPath.Text) = "") And chkPrintToFile.Checked Then
            ' The bitmap is six times the page size and scaled by 6, so the same coordinates give
            ' a finer image; an 800×1100 page becomes 4800×6600 pixels.
            PrintBmp = New Bitmap(e.PageBounds.Width * 6, e.PageBounds.Height * 6, e.Graphics)
            Gr = Graphics.FromImage(PrintBmp)
            Gr.Clear(Color.White)
            Gr.ScaleTransform(6, 6)
        Else
            Gr = e.Graphics
        End If

        ' The header is drawn only if rows remain, and it takes the first 70 units of the page.
        If iRw < Grid.RowCount Then
            '---Print Header
            Gr.DrawString(Trim(G__COMPANYNAME), HeadFont, Brushes.Black, New RectangleF(0, YCo_ordinate, e.PageBounds.Width, 30), CenterAline)
            Gr.DrawString(Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), LblFont, Brushes.Black, New RectangleF(0, YCo_ordinate + 20, e.PageBounds.Width, 30), CenterAline)
            Gr.DrawString("*** SCHOLAR REGISTER ***", LblFont, Brushes.Black, New RectangleF(0, YCo_ordinate + 40, e.PageBounds.Width, 30), CenterAline)

            Gr.DrawLine(Pens.Black, LeftMarg, YCo_ordinate + 70, e.PageBounds.Width, YCo_ordinate + 70)
            YCo_ordinate = YCo_ordinate + 70
        End If

        ' Unticked rows are skipped by the increment at the end of the loop.
        While (iRw < Grid.RowCount)

            If Grid.Item(0, iRw).Value = True Then


                '---Draw a Rectangle in reserved place for Student Photo.

                Gr.DrawRectangle(Pens.Black, LeftMarg + 558, YCo_ordinate + 8, 104, 129)

                ' The box is drawn first, so it stays empty when there is no photo row or the
                ' image cannot be read; those errors are ignored. The 100×125 photo sits 2 units
                ' inside the 104×129 box.
                Try
                    '---Fetch and Draw Student Photo In Rectangle

                    cmd1 = New OleDbCommand("Select PassportPhoto From P_Photograph Where Registration_No=" & Grid.Item(1, iRw).Value & " ", cni)
                    dtRd1 = cmd1.ExecuteReader
                    If dtRd1.Read Then
                        Gr.DrawImage(GetImageFromRawdata(dtRd1("PassportPhoto")), LeftMarg + 560, YCo_ordinate + 10, 100, 125)
                    End If
                Catch ex As Exception
                End Try
                cmd1 = Nothing
                dtRd1 = Nothing

                '---Fetch the record from the database.


                cmd1 = New OleDbCommand("Select P_Student.Registration_No,EnrollmentType,StudentName,DOB,DOA,FatherName,MotherName,Gender,Category,Citizenship,Religion,Address,Location,City,State,PIN,Contact_No1,Contact_No2,Email,CourseCode,Part_Seq_No,PartSection,Status,IsExStudent,StudCast From P_Student,P_StudentInPart Where P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=" & cmbSessionCode.Text & " And P_Student.Registration_No=" & Grid.Item(1, iRw).Value & " ", cn)
                ' A ticked row with no record for this session still uses up its slot, leaving
                ' only the photo box and the slot's position.
                dtRd1 = cmd1.ExecuteReader
                If dtRd1.Read Then

                    ' Text lines are placed one Gap apart from the slot top: the Course-Part
                    ' heading ends up 240 below it, and part rows follow every 19 (Gap-5).
                    yy = YCo_ordinate + Gap

                    '-- Print Registration No.  & Enroll. No.
                    Gr.DrawString("Registration No.  :  " & Trim(dtRd1("Registration_No")), LblFont, Brushes.Black, LeftMarg + FS1, yy)
                    Gr.DrawString("Scholar No.  : ______________ ", LblFont, Brushes.Black, LeftMarg + FS1 + 220, yy)
                    ' "-Ex" is appended when the ex-student flag is 'Y'.
                    Gr.DrawString("Enroll Type  :  " & Trim(dtRd1("EnrollmentType")) & IIf(Trim(dtRd1("IsExStudent")) = "Y", "-Ex", ""), LblFont, Brushes.Black, LeftMarg + FS1 + 415, yy)


                    '--Print Student Name And Citizenship
                    yy = yy + Gap
                    Gr.DrawString("Student Name", LblFont, Brushes.Black, LeftMarg + FS1, yy)
                    Gr.DrawString(":", LblFont, Brushes.Black, LeftMarg + FS2, yy)
                    ' Names are upper-cased and clipped to a 240-wide box so they do not run into
                    ' the right column.
                    Gr.DrawString(UCase(Trim(dtRd1("StudentName"))), MyFont, Brushes.Black, New RectangleF(LeftMarg + FS3, yy, 240, 30), LeftAline)
                    Gr.DrawString("Citizenship", LblFont, Brushes.Black, LeftMarg + FS4, yy)
                    Gr.DrawString(":", LblFont, Brushes.Black, LeftMarg + FS5, yy)
                    Gr.DrawString(Trim(dtRd1("Citizenship")), MyFont, Brushes.Black, New RectangleF(LeftMarg + FS6, yy, 155, 30), LeftAline)

                    '--Print Father's Name & Gender
                    yy = yy + Gap
                    Gr.DrawString("Father Name", LblFont, Brushes.Black, LeftMarg + FS1, yy)
                    Gr.DrawString(":", LblFont, Brushes.Black, LeftMarg + FS2, yy)
                    Gr.DrawString(UCase(Trim(dtRd1("FatherName"))), MyFont, Brushes.Black, New RectangleF(LeftMarg + FS3, yy, 240, 30), LeftAline)
                    Gr.DrawString("Gender", LblFont, Brushes.Black, LeftMarg + FS4, yy)
                    Gr.DrawString(":", LblFont, Brushes.Black, LeftMarg + FS5, yy)
                    Gr.DrawString(Trim(dtRd1("Gender")), MyFont, Brushes.Black, New RectangleF(LeftMarg + FS6, yy, 155, 30), LeftAline)

                    '--Print Mother's Name & Category
                    yy = yy + Gap
                    Gr.DrawString("Mother Name", LblFont, Brushes.Black, LeftMarg + FS1, yy)
                    Gr.DrawString(":", LblFont, Brushes.Black, LeftMarg + FS2, yy)
                    Gr.DrawString(UCase(Trim(dtRd1("MotherName"))), MyFont, Brushes.Black, New RectangleF(LeftMarg + FS3, yy, 240, 30), LeftAline)
                    Gr.DrawString("Category", LblFont, Brushes.Black, LeftMarg + FS4, yy)
                    Gr.DrawString(":", LblFont, Brushes.Black, LeftMarg + FS5, yy)
                    Gr.DrawString(Trim(dtRd1("Category")), MyFont, Brushes.Black, New RectangleF(LeftMarg + FS6, yy, 155, 30), LeftAline)

                    '---Print Course & Religion
                    yy = yy + Gap
                    Gr.DrawString("Cource", LblFont, Brushes.Black, LeftMarg + FS1, yy)
                    Gr.DrawString(":", LblFont, Brushes.Black, LeftMarg + FS2, yy)
                    Gr.DrawString(Trim(GetCourseDescToCourseCode(dtRd1("CourseCode"))), MyFont, Brushes.Black, New RectangleF(LeftMarg + FS3, yy, 240, 30), LeftAline)
                    Gr.DrawString("Religion", LblFont, Brushes.Black, LeftMarg + FS4, yy)
                    Gr.DrawString(":", LblFont, Brushes.Black, LeftMarg + FS5, yy)
                    Gr.DrawString(Trim(dtRd1("Religion")), MyFont, Brushes.Black, New RectangleF(LeftMarg + FS6, yy, 155, 30), LeftAline)

                    '--Print DOB & Cast
                    yy = yy + Gap
                    Gr.DrawString("DOB", LblFont, Brushes.Black, LeftMarg + FS1, yy)
                    Gr.DrawString(":", LblFont, Brushes.Black, LeftMarg + FS2, yy)
                    Gr.DrawString(Format(dtRd1("DOB"), "dd-MMM-yyyy"), MyFont, Brushes.Black, New RectangleF(LeftMarg + FS3, yy, 240, 30), LeftAline)
                    Gr.DrawString("Cast", LblFont, Brushes.Black, LeftMarg + FS4, yy)
                    Gr.DrawString(":", LblFont, Brushes.Black, LeftMarg + FS5, yy)
                    Gr.DrawString(Trim(dtRd1("StudCast")), MyFont, Brushes.Black, New RectangleF(LeftMarg + FS6, yy, 175, 30), LeftAline)

                    '--Print DOB in String
                    yy = yy + Gap
                    Gr.DrawString("DOB In Words", LblFont, Brushes.Black, LeftMarg + FS1, yy)
                    Gr.DrawString(":", LblFont, Brushes.Black, LeftMarg + FS2, yy)
                    Gr.DrawString(getStrDate(dtRd1("DOB")), MyFont, Brushes.Black, New RectangleF(LeftMarg + FS3, yy, 600, 30), LeftAline)
                    Gr.DrawString("Result :________________", LblFont, Brushes.Black, LeftMarg + FS1 + 500, yy)

                    '--Print Address
                    yy = yy + Gap
                    Gr.DrawString("Address", LblFont, Brushes.Black, LeftMarg + FS1, yy)
                    Gr.DrawString(":", LblFont, Brushes.Black, LeftMarg + FS2, yy)
                    Gr.DrawString(Trim(dtRd1("Address")) & ", " & Trim(dtRd1("Location")) & ", " & Trim(dtRd1("City")) & ", " & Trim(dtRd1("State")), MyFont, Brushes.Black, New RectangleF(LeftMarg + FS3, yy, 600, 30), LeftAline)

                    '-- Print Last Institute Attended By The Student & Contact No 
                    yy = yy + Gap
                    Gr.DrawString("Last Institution Att.", LblFont, Brushes.Black, LeftMarg + FS1, yy)
                    ' The longer label needs the colon and value moved 20 further right.
                    Gr.DrawString(":", LblFont, Brushes.Black, LeftMarg + FS2 + 20, yy)
                    Gr.DrawString(Trim(getLastInstitute(dtRd1("Registration_No"))), MyFont, Brushes.Black, New RectangleF(LeftMarg + FS3 + 20, yy, 600, 30), LeftAline)

                    Gr.DrawString("Contact No.", LblFont, Brushes.Black, LeftMarg + FS4 + 100, yy)
                    Gr.DrawString(":", LblFont, Brushes.Black, LeftMarg + FS5 + 100, yy)
                    ' Both contact numbers are joined with a comma, even when the second is blank.
                    Gr.DrawString(Trim(dtRd1("Contact_No1")) & ", " & Trim(dtRd1("Contact_No2")), MyFont, Brushes.Black, New RectangleF(LeftMarg + FS6 + 100, yy, 175, 30), LeftAline)


                    '--Print Course-Part Adm. Date & Receipt No.

                    yy = yy + Gap
                    Gr.DrawString("Course-Part      Adm. Date           Receipt No. Subjects", LblFont, Brushes.Black, LeftMarg + FS1, yy)


                    ' Every part of the student's course is listed in sequence order, but dates,
                    ' receipt number and subjects appear only for parts the student has a record
                    ' in.
                    cmd2 = New OleDbCommand("Select Part_Seq_No,Part From P_Course_Part Where CourseCode='" & Trim(dtRd1("CourseCode")) & "' Order By Part_Seq_No", cn)
                    dtRd2 = cmd2.ExecuteReader
                    Do While dtRd2.Read
                        yy = yy + Gap - 5
                        Gr.DrawString(Trim(dtRd2("Part")), MyFont, Brushes.Black, LeftMarg + FS1, yy)
                        ' Fills the shared _isFound, _doa, _Vno and _Subjects fields, so it must
                        ' run before they are read.
                        getSudInPartsDetails(dtRd1("Registration_No"), dtRd2("Part_Seq_No"))
                        If Trim(_isFound) = "Yes" Then
                            Gr.DrawString(Format(_doa, "dd-MMM-yyyy"), MyFont, Brushes.Black, LeftMarg + FS1 + 100, yy)
                            Gr.DrawString(Trim(_Vno), MyFont, Brushes.Black, LeftMarg + FS1 + 200, yy)
                            Gr.DrawString(Trim(_Subjects), MyFont, Brushes.Black, LeftMarg + FS1 + 270, yy)
                        End If
                    Loop
                    cmd2 = Nothing
                    dtRd2 = Nothing

                    ' The separator is drawn at the fixed slot bottom, whatever the height of the
                    ' content above it.
                    Gr.DrawLine(Pens.Black, LeftMarg, YCo_ordinate + Hight, e.PageBounds.Width, YCo_ordinate + Hight)

                End If

                ' The slot position advances even when no record was found.
                LeftMarg = e.MarginBounds.Left
                YCo_ordinate = YCo_ordinate + Hight
                ' The third slot has been filled. The page image is saved, more pages are
                ' requested if ticked rows remain, and the rest of the grid waits for the next call.
                If iRow = 3 Then
                    iRow = 1
                    If Not (Trim(lblPath.Text) = "") And chkPrintToFile.Checked Then
                        ' Str puts a leading space before positive numbers, which Trim removes; a
                        ' path "reg" and Page 2 give "reg2.png".
                        PrintBmp.Save(Trim(lblPath.Text) & Trim(Str(Page)) & ".png")
                        Page = Page + 1
                        ' Bitmap and graphics are released here, and the next call creates new
                        ' ones.
                        Gr.Dispose()
                        PrintBmp.Dispose()
                        PrintBmp = Nothing
                        Gr = Nothing
                    End If
                    ' Skips past the printed row and any unticked rows, so more pages are asked
                    ' for only while a ticked row remains.
                    iRw = iRw + 1
                    Do While iRw < Grid.RowCount AndAlso Grid.Item(0, iRw).Value <> True
                        iRw = iRw + 1
                    Loop
                    e.HasMorePages = (iRw < Grid.RowCount)
                    ' When nothing remains, the counters are reset so the next print or preview
                    ' starts from the first row.
                    If Not e.HasMorePages Then iRw = 0 : iCol = 1 : Page = 1
                    cn.Close()
                    cni.Close()
                    Exit Sub
                Else
                    ' The slot is not full yet, so the loop continues on the same page.
                    iRow = iRow + 1
                End If

            End If

            iRw = iRw + 1
        End While

        ' Reached when the grid ends with fewer than three records on the page; that last image is
        ' saved, and Page is reset below rather than incremented.
        If Not (Trim(lblPath.Text) = "") And chkPrintToFile.Checked Then
            PrintBmp.Save(Trim(lblPath.Text) & Trim(Str(Page)) & ".png")
            Gr.Dispose()
            PrintBmp.Dispose()
            PrintBmp = Nothing
            Gr = Nothing
        End If

        ' Resets the counters for the next run; HasMorePages is left false, so this is the last
        ' page.
        iRw = 0
        iRow = 1
        iCol = 1
        Page = 1
        cn.Close()
        cni.Close()
    End Sub

    ''' <summary>
    ''' Checks the output choice, sets the layout for CardType 3 and hands the document over; the
    ''' pages themselves are drawn in PD_PrintScholarReg.
    ''' </summary>
    Private Sub PrintReport()

        ' File mode without a chosen path stops here and moves focus to the path button.
        If Trim(lblPath.Text) = "" And chkPrintToFile.Checked Then
            MsgBox("Must select the file in which you want to print.", MsgBoxStyle.Critical)
            cmdInFolder.Focus()
            Exit Sub
        End If

        LeftAline.Alignment = StringAlignment.Near
        CenterAline.Alignment = StringAlignment.Center
        RightAline.Alignment = StringAlignment.Far
        sf.FormatFlags = StringFormatFlags.LineLimit
        sf.Trimming = StringTrimming.Word

        If CardType = 3 Then
            ' The paper is 800×1100 in hundredths of an inch. A top margin of 10 plus the 70-unit
            ' header plus three slots of 340 gives exactly 1100, so three records fit on each
            ' page.
            PD.DefaultPageSettings.Margins.Left = 80
            PD.DefaultPageSettings.Margins.Top = 10
            PD.DefaultPageSettings.Margins.Bottom = 10
            PD.DefaultPageSettings.PaperSize = New Printing.PaperSize("FullPage", 800, 1100)

            MyFont = Nothing
            MyFont = New Font("Times New Roman", 14, FontStyle.Regular, GraphicsUnit.Pixel)
            LblFont = Nothing
            LblFont = New Font("Times New Roman", 14, FontStyle.Bold, GraphicsUnit.Pixel)
            HeadFont = Nothing
            HeadFont = New Font("Times New Roman", 18, FontStyle.Bold, GraphicsUnit.Pixel)

            ' Left column: label at 0, colon at 90, value at 100; right column: label at 350,
            ' colon at 430, value at 440.
            FS1 = 0 : FS2 = 90 : FS3 = 100 : FS4 = 350 : FS5 = 430 : FS6 = 440
            Hight = 340 : Gap = 24
            ' Counters start at the first grid row and the first slot, so a new run never resumes
            ' a half-finished one.
            iRw = 0 : iRow = 1

            Page = 1
        End If

        PP.Document = PD
        PP.ShowDialog()
    End Sub

    ''' <summary>
    ''' The chosen file name becomes the base for page image names, with the page number and ".png"
    ''' added.
    ''' </summary>
    Private Sub cmdInFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInFolder.Click
        SaveFileDialog1.ShowDialog()
        lblPath.Text = (SaveFileDialog1.FileName)
    End Sub

    ''' <summary>
    ''' Returns the previous school stored for the registration number, or an empty string when
    ''' there is no row; it uses its own connection.
    ''' </summary>
    Private Function getLastInstitute(ByVal RegNo As Long) As String
        Dim cn As New OleDbConnection With {.ConnectionString = ConString}
        Dim cmd As OleDbCommand
        Dim rd As OleDbDataReader
        Dim strInstitute As String

        cn.Open()
        strInstitute = ""
        cmd = New OleDbCommand("Select PreviousSchool From P_DSSInfoOfStudent Where Registration_No=" & RegNo & " ", cn)
        rd = cmd.ExecuteReader
        If rd.Read Then
            strInstitute = rd.GetString(0)
        End If
        cmd = Nothing
        rd = Nothing
        cn.Close()
        getLastInstitute = strInstitute
    End Function

    ''' <summary>
    ''' Builds a date in words: the day and the year through NumWordInt, with the abbreviated month
    ''' name between them.
    ''' </summary>
    Private Function getStrDate(ByVal dtDate As Date) As String
        Dim DtStr As String

        DtStr = NumWordInt(dtDate.Day)
        DtStr = Trim(DtStr) & " " & Trim(Format(dtDate, "MMM"))
        DtStr = Trim(DtStr) & " " & Trim(NumWordInt(Year(dtDate)))
        getStrDate = DtStr

    End Function

    ''' <summary>
    ''' Looks up the student's record for one course part. It resets the shared outputs first, so a
    ''' miss leaves _isFound "No" and empty strings. Rows are sorted by session code descending, so
    ''' the newest session is used when the part was taken more than once.
    ''' </summary>
    Private Sub getSudInPartsDetails(ByVal RegNo As Long, ByVal PartNo As Byte)
        Dim cn As New OleDbConnection With {.ConnectionString = ConString}
        Dim cmd As OleDbCommand
        Dim rd As OleDbDataReader

        cn.Open()
        _Vno = ""
        _Subjects = ""
        _isFound = "No"
        cmd = New OleDbCommand("Select Part_Seq_No,SessionCode,DOU From P_StudentInPart Where Registration_No=" & RegNo & " And Part_Seq_No=" & PartNo & " Order By SessionCode Desc", cn)
        rd = cmd.ExecuteReader
        If rd.Read Then
            _isFound = "Yes"
            ' The DOU column is what the sheet prints as the admission date.
            _doa = rd.Item("DOU")
            _Vno = Trim(getAdmissionVNo(rd.Item("SessionCode"), RegNo))
            _Subjects = Trim(getSubjectCodesChoosen(RegNo, rd.Item("Part_Seq_No")))
        End If
        cmd = Nothing
        rd = Nothing

        cn.Close()
    End Sub

End Class
