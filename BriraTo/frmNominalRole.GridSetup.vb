' Builds the data for a nominal roll report in three grids and drives its printing. SetGrid opens
' one connection and fills Grid with one row per student of the selected reference: chosen
' subjects, then roll number, year and marks from each earlier part. It then fills GridCat and
' GridSubject with male and female counts per category and per subject. In each grid, row 1 holds
' an N or S letter per column, row 2 a width figure and row 4 the caption, and data starts at row
' 5. The print and preview handlers check the combos and call SetGrid, then stop if no student row
' resulted; otherwise PrintReport sets the report globals before the IntactPrinting dialog opens.
Imports Microsoft.Office.Interop
Partial Public Class frmNominalRole
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds all three grids from the database on every call. The connection opened here is
    ''' shared by every command and reader below and is closed in the Finally block.
    ''' </summary>
    Private Sub SetGrid()
        Dim Con As New OleDb.OleDbConnection
        ' Both early exits happen before the wait window is shown, so nothing needs hiding. The
        ' grids keep whatever they held before.
        If Trim(cmbCourseCode.Text) = "" Then Exit Sub
        If PartCSeqNo = 0 Then Exit Sub
        ShowWaitWindow()
        Try
        With Con
            .ConnectionString = ConString
            .Open()
        End With
        ' Six rows leave row 5 as the first data row. Rows 0 to 3 and columns 0 to 3 get zero
        ' height or width, so the metadata rows and the hidden key column stay out of view.
        Grid.Clear()

        grpSort.Enabled = True
        Grid.Rows = 6
        Grid.Cols = 11

        Grid.RowHeight(0) = 0
        Grid.RowHeight(1) = 0
        Grid.RowHeight(2) = 0
        Grid.RowHeight(3) = 0
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 800

        Grid.ColWidth(5) = 2000
        Grid.ColWidth(6) = 2000
        Grid.ColWidth(7) = 2000
        Grid.ColWidth(8) = 2000
        Grid.ColWidth(9) = 1100
        Grid.ColWidth(10) = 2000

        Grid.TextMatrix(1, 4) = "N"
        Grid.TextMatrix(1, 5) = "S"
        Grid.TextMatrix(1, 6) = "S"
        Grid.TextMatrix(1, 7) = "S"
        Grid.TextMatrix(1, 8) = "S"
        Grid.TextMatrix(1, 9) = "S"
        Grid.TextMatrix(1, 10) = "S"

        ' Row 2 holds a width figure per column, separate from the on-screen ColWidth. Optional
        ' columns such as Form No. and Mother's Name get 0 here when their checkbox is off.
        Grid.TextMatrix(2, 0) = 0
        Grid.TextMatrix(2, 1) = 0
        Grid.TextMatrix(2, 2) = 0
        Grid.TextMatrix(2, 3) = 0
        Grid.TextMatrix(2, 4) = 800
        If chkShowFormNo.Checked = True Then Grid.TextMatrix(2, 5) = 800 Else Grid.TextMatrix(2, 5) = 0
        Grid.TextMatrix(2, 6) = 2000
        Grid.TextMatrix(2, 7) = 2000
        If chkMotherName.Checked = True Then Grid.TextMatrix(2, 8) = 2000 Else Grid.TextMatrix(2, 8) = 0

        Grid.TextMatrix(2, 9) = 1100
        Grid.TextMatrix(2, 10) = 2000

        Grid.TextMatrix(4, 4) = "Sr.No."
        Grid.TextMatrix(4, 5) = "Form No."
        Grid.TextMatrix(4, 6) = "Student's Name"
        Grid.TextMatrix(4, 7) = "Father's Name"
        Grid.TextMatrix(4, 8) = "Mother's Name"
        Grid.TextMatrix(4, 9) = "Roll Number"
        Grid.TextMatrix(4, 10) = "Enrollment Number"

        ' The Byte counters cap each loop at 255. The Text values convert implicitly, so an entry
        ' of 0 adds no columns.
        Dim i, j As Byte
        For i = 1 To txtNoCP.Text
            Grid.Cols = Grid.Cols + 1
            Grid.TextMatrix(4, Grid.Cols - 1) = "Subject-" & i
            Grid.TextMatrix(1, Grid.Cols - 1) = "S"
            Grid.TextMatrix(2, Grid.Cols - 1) = 2000
        Next

        For i = 1 To txtNoOP.Text
            Grid.Cols = Grid.Cols + 1
            Grid.TextMatrix(4, Grid.Cols - 1) = "Optional-" & i
            Grid.TextMatrix(1, Grid.Cols - 1) = "S"
            Grid.TextMatrix(2, Grid.Cols - 1) = 2000
        Next

        Dim SatusInfo As Boolean
        SatusInfo = chkMarksInfo1.Checked Or chkMarksInfo2.Checked

        ' Adds a Roll No., Year and Marks column group for each earlier part. For example,
        ' PartCSeqNo = 3 gives groups for Part_1 and Part_2.
        For i = 2 To PartCSeqNo
            Grid.Cols = Grid.Cols + 1
            Grid.TextMatrix(4, Grid.Cols - 1) = "Roll No. [Part_" & Trim(i - 1) & "]"
            Grid.TextMatrix(1, Grid.Cols - 1) = "S"
            Grid.TextMatrix(2, Grid.Cols - 1) = 1000

            Grid.Cols = Grid.Cols + 1
            Grid.TextMatrix(4, Grid.Cols - 1) = "Year [Part_" & Trim(i - 1) & "]"
            Grid.TextMatrix(1, Grid.Cols - 1) = "S"
            Grid.TextMatrix(2, Grid.Cols - 1) = 750

            Grid.Cols = Grid.Cols + 1
            Grid.TextMatrix(4, Grid.Cols - 1) = "Marks [Part_" & Trim(i - 1) & "]"
            Grid.TextMatrix(1, Grid.Cols - 1) = "N"
            Grid.TextMatrix(2, Grid.Cols - 1) = 750
            ' With either marks-info option on, every group except the last gets width 0, so only
            ' the latest earlier part keeps its width. With PartCSeqNo = 3, Part_1 is zeroed and
            ' Part_2 keeps 1000, 750 and 750.
            If SatusInfo = True Then
                If i < PartCSeqNo Then
                    Grid.TextMatrix(2, Grid.Cols - 3) = 0
                    Grid.TextMatrix(2, Grid.Cols - 2) = 0
                    Grid.TextMatrix(2, Grid.Cols - 1) = 0
                End If
            End If
        Next
        If PartCSeqNo > 1 Then
            Grid.Cols = Grid.Cols + 1
            Grid.TextMatrix(4, Grid.Cols - 1) = "Grand Total"
            Grid.TextMatrix(1, Grid.Cols - 1) = "N"
            Grid.TextMatrix(2, Grid.Cols - 1) = 750
        End If

        Grid.Cols = Grid.Cols + 1
        Grid.TextMatrix(1, Grid.Cols - 1) = "S"
        If chkShowRemark.Checked = True Then
            Grid.TextMatrix(2, Grid.Cols - 1) = 1000
        Else
            Grid.TextMatrix(2, Grid.Cols - 1) = 0
        End If

        Grid.TextMatrix(4, Grid.Cols - 1) = "Remarks"

        Dim SortingStr As String
        ' Trim strips the trailing space before the field name is appended. This gives "Order By
        ' Gender, StudentName" or "Order By StudentName", placed after the RefNo=? filter.
        If chkFemaleFirst.Checked = True Then SortingStr = " Order By Gender," Else SortingStr = " Order By "
        If rdbReg.Checked = True Then
            SortingStr = Trim(SortingStr) & " P_Student.Registration_No"
        ElseIf rdbEnrollment.Checked = True Then
            SortingStr = Trim(SortingStr) & " Enrollment_No"
        Else
            SortingStr = Trim(SortingStr) & " StudentName"
        End If

        Dim Com As New OleDb.OleDbCommand("Select Registration_No,Enrollment_No,StudentName," & _
        "FatherName,MotherName,P_NominalRollDetails.FormNo From P_Student,P_NominalRollDetails Where Registration_No=RegNo And RefNo=? " & SortingStr, Con)
        ' OleDb binds parameters by position, not by name, so the order of Add calls must match
        ' the order of the ? marks.
        Com.Parameters.Add(New OleDb.OleDbParameter("@RefNo", Trim(cmbReferenceID.Text)))
        Dim Dr As OleDb.OleDbDataReader = Com.ExecuteReader
        Dim j1, ColIndex As Integer
        ' Each student takes one row, starting at 5. Column 0 keeps the registration number used
        ' by the later per-student queries, and column 4 gets the serial j1 - 4.
        j1 = 5
        While Dr.Read = True
            Grid.TextMatrix(j1, 0) = Dr.GetInt64(0)
            Grid.TextMatrix(j1, 4) = j1 - 4
            Grid.TextMatrix(j1, 5) = Trim(Dr.GetString(5))
            Grid.TextMatrix(j1, 6) = UCase(Dr.GetString(2))
            Grid.TextMatrix(j1, 7) = UCase(Dr.GetString(3))
            Grid.TextMatrix(j1, 8) = UCase(Dr.GetString(4))
            If chkShowRoll.Checked = True Then
                Grid.TextMatrix(j1, 9) = DatabaseLibrary.getRollNoOfStudent(Dr.GetInt64(0), PartCSeqNo, 0)
            Else
                Grid.TextMatrix(j1, 9) = ""
            End If
            Grid.TextMatrix(j1, 10) = Dr.GetString(1)

            ' Lists the student's chosen subjects for this course part and semester, in subject
            ' sequence. Part_Seq_No appears twice, so it is added twice in matching position.
            Com = New OleDb.OleDbCommand("Select SubjectName,SeqNo From P_Course_Subject Where CourseCode=? And Part_Seq_No=? " & _
            "And SubjectCode In (Select SubjectCode From P_SubjectsChoosen Where Registration_No=? And Part_Seq_No=? And SemesterNo=?) Order By SeqNo", Con)
            Com.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            Com.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartCSeqNo))
            Com.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", Dr.GetInt64(0)))
            Com.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartCSeqNo))
            Com.Parameters.Add(New OleDb.OleDbParameter("@SemesterNo", cmbSemester.Text))
            Dim Dr2 As OleDb.OleDbDataReader = Com.ExecuteReader
            ' Subject names start at column 11, right after Enrollment Number. The count is capped
            ' at NoCP + NoOP columns, so extra rows from the query never spill into the
            ' earlier-part columns.
            ColIndex = 11
            i = 1
            While Dr2.Read = True And i <= Val(txtNoCP.Text) + Val(txtNoOP.Text)
                Grid.TextMatrix(j1, ColIndex) = UCase(Dr2.GetString(0))
                ColIndex = ColIndex + 1
                i = i + 1
            End While
            Dr2.Close() : Com = Nothing : Dr2 = Nothing
            ' Skips the empty subject columns so ColIndex lands on the first Roll No. column. For
            ' example, with NoCP = 4, NoOP = 1 and three subjects found, columns 11 to 13 are
            ' filled, i reaches 4, and two steps move ColIndex from 14 to 16, which is 11 + 5.
            While i <= Val(txtNoCP.Text) + Val(txtNoOP.Text)
                ColIndex = ColIndex + 1
                i = i + 1
            End While

            Dim TotMarks As Integer = 0
            ' Earlier part i - 1 fills three columns: roll number, passing year and marks. A zero
            ' mark is shown blank but still added to TotMarks.
            For i = 2 To PartCSeqNo
                Com = New OleDb.OleDbCommand("Select RollNumber,ObtMarks,PassingYear From P_MarksSheetInfo Where Registration_No=? And Part_Seq_No=? ", Con)
                Com.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", Dr.GetInt64(0)))
                Com.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", i - 1))
                Dr2 = Com.ExecuteReader
                If Dr2.Read = True Then
                    Grid.TextMatrix(j1, ColIndex) = Trim(Dr2.GetString(0))
                    Grid.TextMatrix(j1, ColIndex + 1) = Dr2.GetInt16(2)
                    Grid.TextMatrix(j1, ColIndex + 2) = IIf(Dr2.GetInt16(1) = 0, "", Dr2.GetInt16(1))
                    TotMarks = TotMarks + Dr2.GetInt16(1)
                End If
                ' ColIndex advances by three even when no marksheet row exists, so later groups
                ' stay aligned with their headers.
                ColIndex = ColIndex + 3
                Dr2.Close() : Com = Nothing : Dr2 = Nothing
            Next
            ' After the loop, ColIndex points at the Grand Total column. Option 2 also writes the
            ' total over the last part's Marks column, and option 3 zeroes the total column's
            ' width figure.
            If PartCSeqNo > 1 Then
                Grid.TextMatrix(j1, ColIndex) = IIf(TotMarks = 0, "", TotMarks)
                If chkMarksInfo2.Checked = True Then Grid.TextMatrix(j1, ColIndex - 1) = IIf(TotMarks = 0, "", TotMarks)
                If chkMarksInfo3.Checked = True Then Grid.TextMatrix(2, ColIndex) = 0

            End If
            ' A spare row is always added ahead of the next student. It is removed after the loop,
            ' so zero students leave Rows at 5. The print handlers test for this with Rows < 6.
            Grid.Rows = Grid.Rows + 1
            j1 = j1 + 1
        End While
        Dr.Close()
        Com = Nothing
        Dr = Nothing
        Grid.Rows = Grid.Rows - 1

        ' The category summary gets a row only when a category has at least one student. The
        ' totals still add up over every category.
        GridCat.Clear()
        GridCat.Rows = 6
        GridCat.Cols = 4
        GridCat.TextMatrix(1, 0) = "S"
        GridCat.TextMatrix(1, 1) = "N"
        GridCat.TextMatrix(1, 2) = "N"
        GridCat.TextMatrix(1, 3) = "N"

        GridCat.TextMatrix(2, 0) = 2000
        GridCat.TextMatrix(2, 1) = 1000
        GridCat.TextMatrix(2, 2) = 1000
        GridCat.TextMatrix(2, 3) = 1000

        GridCat.TextMatrix(4, 0) = "Category"
        GridCat.TextMatrix(4, 1) = "Male"
        GridCat.TextMatrix(4, 2) = "Female"
        GridCat.TextMatrix(4, 3) = "Total"

        Com = New OleDb.OleDbCommand("Select CategoryName From P_Category Order By SeqNo", Con)
        Dr = Com.ExecuteReader
        j = 5
        Dim TotM, TotF, Mnoos, Fnoos As Integer
        While Dr.Read = True
            Mnoos = GetNoOfStudentsInCategory(Dr.GetString(0), "Male")
            TotM = TotM + Mnoos
            Fnoos = GetNoOfStudentsInCategory(Dr.GetString(0), "Female")
            TotF = TotF + Fnoos
            If Mnoos + Fnoos > 0 Then
                GridCat.TextMatrix(j, 0) = Trim(Dr.GetString(0))
                GridCat.TextMatrix(j, 1) = Mnoos
                GridCat.TextMatrix(j, 2) = Fnoos
                GridCat.TextMatrix(j, 3) = Mnoos + Fnoos
                GridCat.Rows = GridCat.Rows + 1
                j = j + 1
            End If
        End While
        Dr.Close()
        Com = Nothing
        Dr = Nothing
        ' No spare row is removed here because the last row added becomes the grand total. For
        ' example, two categories with students fill rows 5 and 6, Rows becomes 8, and the total
        ' goes in row 7.
        GridCat.TextMatrix(j, 0) = "GRAND TOTAL:"
        GridCat.TextMatrix(j, 1) = TotM
        GridCat.TextMatrix(j, 2) = TotF
        GridCat.TextMatrix(j, 3) = TotM + TotF

        ' The subject summary works like the category one. The subject description is looked up
        ' from the code, and because there is no total row, the spare row is removed at the end.
        GridSubject.Clear()
        GridSubject.Rows = 6
        GridSubject.Cols = 4
        GridSubject.TextMatrix(1, 0) = "S"
        GridSubject.TextMatrix(1, 1) = "N"
        GridSubject.TextMatrix(1, 2) = "N"
        GridSubject.TextMatrix(1, 3) = "N"

        GridSubject.TextMatrix(2, 0) = 4500
        GridSubject.TextMatrix(2, 1) = 1000
        GridSubject.TextMatrix(2, 2) = 1000
        GridSubject.TextMatrix(2, 3) = 1000

        GridSubject.TextMatrix(4, 0) = "Subject"
        GridSubject.TextMatrix(4, 1) = "Male"
        GridSubject.TextMatrix(4, 2) = "Female"
        GridSubject.TextMatrix(4, 3) = "Total"

        Com = New OleDb.OleDbCommand("Select SubjectCode From P_Course_Subject Where CourseCode=? And " & _
        "Part_Seq_No=? Order By SeqNo", Con)
        Com.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        Com.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", PartCSeqNo))
        Dr = Com.ExecuteReader
        j = 5
        While Dr.Read = True
            Mnoos = GetNoOfStudentsOfSubject(Dr.GetString(0), "Male", cmbCourseCode.Text, PartCSeqNo)
            Fnoos = GetNoOfStudentsOfSubject(Dr.GetString(0), "Female", cmbCourseCode.Text, PartCSeqNo)
            If Mnoos + Fnoos > 0 Then
                GridSubject.TextMatrix(j, 0) = Trim(UCase(GetSubjectDescToCode(cmbCourseCode.Text, PartCSeqNo, Dr.GetString(0))))
                GridSubject.TextMatrix(j, 1) = Mnoos
                GridSubject.TextMatrix(j, 2) = Fnoos
                GridSubject.TextMatrix(j, 3) = Mnoos + Fnoos
                GridSubject.Rows = GridSubject.Rows + 1
                j = j + 1
            End If
        End While
        Dr.Close()
        Com = Nothing
        Dr = Nothing
        GridSubject.Rows = GridSubject.Rows - 1
        Finally
        ' Runs on success or failure, so the connection is closed and the wait window hidden even
        ' if a query throws.
        Con.Close()
        HideWaitWindow()
        End Try
    End Sub

    ''' <summary>
    ''' Sets shared report state that printing reads: which headers and footers appear, the starting
    ''' section, the pixel ratio and the font. Verdana is used when no font face is configured.
    ''' </summary>
    Private Sub PrintReport()
        IsReportHeader = True
        IsPageHeader = True
        IsReportFooter = False
        IsPageFooter = False

        RepSection = 1
        PrnPixelRatioX = GetPrintSetupEnvironment("Width_Ratio_Col", strPrintSetupSource)
        NormalFontSize = GetPrintSetupEnvironment("Normal_Font_Size", strPrintSetupSource)
        NormalFontFace = GetPrintSetupEnvironment("Normal_Font_Face", strPrintSetupSource)
        If Trim(NormalFontFace) = "" Then NormalFontFace = "Verdana"

        LeftAline.Alignment = StringAlignment.Near
        CenterAline.Alignment = StringAlignment.Center
        RightAline.Alignment = StringAlignment.Far

    End Sub

    Private Sub cmdSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        Dim SetupDlg As New frmReportSetupDialog
        SetupDlg.strSource = strPrintSetupSource
        SetupDlg.ShowDialog()
        SetupDlg = Nothing
    End Sub

    ''' <summary>
    ''' Page settings are kept under strPrintSetupSource and PD, the same pair the preview and print
    ''' handlers pass.
    ''' </summary>
    Private Sub cmdPageSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPageSetting.Click
        Dim PgSetup As IntactPrinting.IntactPrinterSetup
        PgSetup = New IntactPrinting.IntactPrinterSetup(strPrintSetupSource, PD)
        Call PgSetup.ShowPageSetupDialog()
    End Sub

    Private Sub cmdPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintPreview.Click
        If Trim(cmbCourseCode.Text) = "" Then
            MsgBox("Course Code Should Not Be Blank.", MsgBoxStyle.Critical)
            cmbCourseCode.Focus()
            Exit Sub
        End If

        If Trim(CmbCPart.Text) = "" Then
            MsgBox("Course Part Should Not Be Blank.", MsgBoxStyle.Critical)
            CmbCPart.Focus()
            Exit Sub
        End If

        ' The grid is rebuilt from the current selections each time, so the preview always matches
        ' the latest filters.
        Call SetGrid()

        ' Relies on SetGrid leaving 5 rows when the roll query returns no student.
        If Grid.Rows < 6 Then MsgBox("No any records are found.", MsgBoxStyle.Critical) : Exit Sub

        Call PrintReport()
        Dim PDoc As IntactPrinting.IntactPrinterSetup
        PDoc = New IntactPrinting.IntactPrinterSetup(strPrintSetupSource, PD)
        PDoc.ShowPrintPreviewDialog()
    End Sub

    Private Sub cmdPrintReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintReport.Click
        If Trim(cmbCourseCode.Text) = "" Then
            MsgBox("Course Code Should Not Be Blank.", MsgBoxStyle.Critical)
            cmbCourseCode.Focus()
            Exit Sub
        End If

        If Trim(CmbCPart.Text) = "" Then
            MsgBox("Course Part Should Not Be Blank.", MsgBoxStyle.Critical)
            CmbCPart.Focus()
            Exit Sub
        End If

        ' Same checks and rebuild as the preview handler, but opens the print dialog instead of
        ' the preview.
        Call SetGrid()

        If Grid.Rows < 6 Then MsgBox("No any records are found.", MsgBoxStyle.Critical) : Exit Sub


        Call PrintReport()
        Dim PDoc As IntactPrinting.IntactPrinterSetup
        PDoc = New IntactPrinting.IntactPrinterSetup(strPrintSetupSource, PD)
        PDoc.ShowPrintDialog()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub

End Class
