' Builds and prints a nominal roll for a chosen course and part. SetGrid copies the student rows
' shown in DGrid into the Grid flex grid and adds one Y/blank column per paper. It then fills
' GridCat with male and female counts per category from P_Category, and GridSubject with counts
' per subject, or per subject and paper, from P_Course_Subject. The preview and print buttons
' check the course code and part, rebuild the grids, stop if Grid has no data row, call
' PrintReport and then open the matching dialog. Each grid keeps row 1 for a per-column type
' letter, row 2 for a width, row 4 for headings, and data from row 5.
Imports System.Data.OleDb
Partial Public Class frmNominalRollEmprove
    Inherits System.Windows.Forms.Form

    Private Sub SetGrid()
        Dim OLECon As Object = New OleDbConnection
        Dim OLECmd As OleDbCommand
        Dim OLEDR As OleDbDataReader

        Dim F As Byte
        Dim CountMale As Integer
        Dim CountFemale As Integer
        Dim GrandMale As Integer
        Dim GrandFemale As Integer

        Dim i As Integer
        Dim j As Integer
        Dim k As Integer

        ' Both early exits return before any grid is cleared, so the grids keep whatever the last
        ' successful build left in them.
        If Trim(Me.cmbCourseCode.Text) = "" Then Exit Sub
        If PartCSeqNo = 0 Then Exit Sub

        ShowWaitWindow()
        ' The Finally block closes the connection and hides the wait window even if a query or
        ' grid write throws.
        Try
        With OLECon
            .ConnectionString = ConString
            .open()

            Grid.Clear()
            grpSort.Enabled = True

            ' Six rows give indices 0 to 5: rows 0 to 3 are hidden layout rows, row 4 holds
            ' headings and row 5 is the first data row.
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
            Grid.ColWidth(8) = 1100
            Grid.ColWidth(9) = 2000
            Grid.ColWidth(10) = 2000


            ' Row 1 holds a type letter per column, "N" for the serial-number column and "S" for
            ' the text columns.
            Grid.TextMatrix(1, 4) = "N"
            Grid.TextMatrix(1, 5) = "S"
            Grid.TextMatrix(1, 6) = "S"
            Grid.TextMatrix(1, 7) = "S"
            Grid.TextMatrix(1, 8) = "S"
            Grid.TextMatrix(1, 9) = "S"
            Grid.TextMatrix(1, 10) = "S"

            ' Row 2 holds a width per column, matching the ColWidth values above.
            Grid.TextMatrix(2, 0) = 0
            Grid.TextMatrix(2, 1) = 0
            Grid.TextMatrix(2, 2) = 0
            Grid.TextMatrix(2, 3) = 0
            Grid.TextMatrix(2, 4) = 800
            Grid.TextMatrix(2, 5) = 2000
            Grid.TextMatrix(2, 6) = 2000
            ' Leaving the mother's-name box unchecked stores a width of 0 for column 7 here,
            ' although the column is still filled below.
            If chkMotherName.Checked = True Then
                Grid.TextMatrix(2, 7) = 2000
            Else
                Grid.TextMatrix(2, 7) = 0
            End If
            Grid.TextMatrix(2, 8) = 1100
            Grid.TextMatrix(2, 9) = 2000
            Grid.TextMatrix(2, 10) = 2000


            Grid.TextMatrix(4, 4) = "Sr.No."
            Grid.TextMatrix(4, 5) = "Student's Name"
            Grid.TextMatrix(4, 6) = "Father's Name"
            Grid.TextMatrix(4, 7) = "Mother's Name"
            Grid.TextMatrix(4, 8) = "Roll Number"
            Grid.TextMatrix(4, 9) = "Enrollment Number"
            Grid.TextMatrix(4, 10) = "Subject"

            ' Each paper adds one column after column 10, so paper i ends up in column 10 + i;
            ' with 3 papers Cols becomes 14.
            For i = 1 To TotNoOfPapers
                Grid.Cols = Grid.Cols + 1
                Grid.TextMatrix(4, Grid.Cols - 1) = "Paper-" & i
                Grid.TextMatrix(1, Grid.Cols - 1) = "S"
                Grid.TextMatrix(2, Grid.Cols - 1) = 800
            Next

            i = 0
            k = 5
            ' Writes row k = i + 5 for DGrid row i and adds a grid row each time, which always
            ' keeps one spare row after the last row written.
            While i < DGrid.RowCount
                ' Column 0 has zero width and keeps DGrid column 4's value with the row.
                Grid.TextMatrix(k, 0) = DGrid.Item(4, i).Value
                ' The serial number is k - 4, so the first data row (k = 5) is numbered 1.
                Grid.TextMatrix(k, 4) = k - 4
                Grid.TextMatrix(k, 5) = UCase(DGrid.Item(5, i).Value)
                Grid.TextMatrix(k, 6) = UCase(DGrid.Item(6, i).Value)
                Grid.TextMatrix(k, 7) = UCase(DGrid.Item(2, i).Value)
                Grid.TextMatrix(k, 8) = DGrid.Item(8, i).Value
                Grid.TextMatrix(k, 9) = DGrid.Item(7, i).Value
                Grid.TextMatrix(k, 10) = UCase(DGrid.Item(9, i).Value)

                j = 11
                ' Paper F is read from DGrid column F + 9 and written to grid column 10 + F; only
                ' a True value prints "Y".
                For F = 1 To TotNoOfPapers
                    Grid.TextMatrix(k, j) = IIf(DGrid.Item(F + 9, i).Value = True, "Y", "")
                    j = j + 1
                Next

                Grid.Rows = Grid.Rows + 1
                i = i + 1
                k = k + 1
            End While

            OLECmd = Nothing
            OLEDR = Nothing
            ' Removes the spare row, so with n students Rows ends at 5 + n; with none it ends at
            ' 5, which the callers' "Rows < 6" check relies on.
            Grid.Rows = Grid.Rows - 1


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
            OLECmd = New OleDbCommand("Select CategoryName From P_Category Order By SeqNo", OLECon)
            OLEDR = OLECmd.ExecuteReader
            k = 5
            GrandMale = 0
            GrandFemale = 0
            ' Every category adds to the grand totals, but only a category with at least one
            ' student gets a row; one with 0 male and 0 female is skipped and k does not move.
            While OLEDR.Read
                CountMale = CountCategory(OLEDR.GetString(0), "Male")
                GrandMale = GrandMale + CountMale
                CountFemale = CountCategory(OLEDR.GetString(0), "Female")
                GrandFemale = GrandFemale + CountFemale
                If CountMale + CountFemale > 0 Then
                    GridCat.TextMatrix(k, 0) = Trim(OLEDR.GetString(0))
                    GridCat.TextMatrix(k, 1) = CountMale
                    GridCat.TextMatrix(k, 2) = CountFemale
                    GridCat.TextMatrix(k, 3) = CountMale + CountFemale
                    GridCat.Rows = GridCat.Rows + 1
                    k = k + 1
                End If
            End While
            OLEDR.Close()
            OLECmd = Nothing
            OLEDR = Nothing
            ' The total goes into the spare row left after the last category; with two listed
            ' categories in rows 5 and 6, Rows is 8 and the total fills row 7.
            GridCat.TextMatrix(k, 0) = "GRAND TOTAL:"
            GridCat.TextMatrix(k, 1) = GrandMale
            GridCat.TextMatrix(k, 2) = GrandFemale
            GridCat.TextMatrix(k, 3) = GrandMale + GrandFemale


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

            ' OleDb binds "?" placeholders by position, so the three parameters must be added in
            ' the same order as they appear in the SQL text.
            OLECmd = New OleDbCommand("Select SubjectCode From P_Course_Subject Where CourseCode=? And Part_Seq_No=? And SemesterNo=? Order By SeqNo", OLECon)
            OLECmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(Me.cmbCourseCode.Text)))
            OLECmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartCSeqNo))
            OLECmd.Parameters.Add(New OleDbParameter("@SemesterNo", cmbSemester.Text))
            OLEDR = OLECmd.ExecuteReader
            k = 5
            While OLEDR.Read
                ' Without papers there is one row per subject. With papers, each subject gets one
                ' row per paper that has students, labelled with the subject description plus "-"
                ' and the paper number, e.g. "-2".
                If TotNoOfPapers = 0 Then
                    CountMale = CountSubject(OLEDR.GetString(0), "Male")
                    CountFemale = CountSubject(OLEDR.GetString(0), "Female")
                    If CountMale + CountFemale > 0 Then
                        GridSubject.TextMatrix(k, 0) = Trim(UCase(GetSubjectDescToCode(cmbCourseCode.Text, PartCSeqNo, OLEDR.GetString(0))))
                        GridSubject.TextMatrix(k, 1) = CountMale
                        GridSubject.TextMatrix(k, 2) = CountFemale
                        GridSubject.TextMatrix(k, 3) = CountMale + CountFemale
                        GridSubject.Rows = GridSubject.Rows + 1
                        k = k + 1
                    End If
                Else
                    For i = 1 To TotNoOfPapers
                        CountMale = CountSubjectWithPaper(OLEDR.GetString(0), i, "Male")
                        CountFemale = CountSubjectWithPaper(OLEDR.GetString(0), i, "Female")
                        If CountMale + CountFemale > 0 Then
                            GridSubject.TextMatrix(k, 0) = Trim(UCase(GetSubjectDescToCode(cmbCourseCode.Text, PartCSeqNo, OLEDR.GetString(0)))) & "-" & Trim(i)
                            GridSubject.TextMatrix(k, 1) = CountMale
                            GridSubject.TextMatrix(k, 2) = CountFemale
                            GridSubject.TextMatrix(k, 3) = CountMale + CountFemale
                            GridSubject.Rows = GridSubject.Rows + 1
                            k = k + 1
                        End If
                    Next
                End If
            End While
            OLECmd = Nothing
            OLEDR = Nothing
            ' As with Grid, this drops the spare row, so the last subject row is the final row.
            GridSubject.Rows = GridSubject.Rows - 1

        End With
        Finally
        OLECon.Close()
        HideWaitWindow()
        End Try

    End Sub

    ''' <summary>
    ''' Sets the shared report section flags and reads the column width ratio and normal font from
    ''' the print setup source. Both print buttons call it after SetGrid and before opening the
    ''' printer dialog.
    ''' </summary>
    Private Sub PrintReport()

        ' Users without print permission stop here, before any report setting is changed.
        If Perm.Print <> "Y" Then
            MsgBox("You are not authorised to print Pay Bill Register.", vbInformation)
            Exit Sub
        End If

        IsReportHeader = True
        IsPageHeader = True
        IsReportFooter = False
        IsPageFooter = False

        RepSection = 1
        PrnPixelRatioX = GetPrintSetupEnvironment("Width_Ratio_Col", strPrintSetupSource)
        NormalFontSize = GetPrintSetupEnvironment("Normal_Font_Size", strPrintSetupSource)
        NormalFontFace = GetPrintSetupEnvironment("Normal_Font_Face", strPrintSetupSource)

        ' An empty font face from the setup source falls back to Verdana.
        If Trim(NormalFontFace) = "" Then
            NormalFontFace = "Verdana"
        End If

        ' Sets the near, center and far string alignments on the three shared alignment objects.
        LeftAline.Alignment = Drawing.StringAlignment.Near
        CenterAline.Alignment = Drawing.StringAlignment.Center
        RightAline.Alignment = Drawing.StringAlignment.Far

    End Sub

    ''' <summary>
    ''' Opens the report setup dialog modally on the same setup source that PrintReport reads its
    ''' settings from.
    ''' </summary>
    Private Sub cmdSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        Dim ObjFrmRepSetupDialog As New frmReportSetupDialog
        ObjFrmRepSetupDialog.strSource = strPrintSetupSource
        ObjFrmRepSetupDialog.ShowDialog()
        ObjFrmRepSetupDialog = Nothing
    End Sub

    Private Sub cmdPageSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPageSetting.Click

        ' Shows the page setup dialog for the PD print document, using the same setup source.
        With New IntactPrinting.IntactPrinterSetup(strPrintSetupSource, PD)
            .ShowPageSetupDialog()
        End With

    End Sub

    ''' <summary>
    ''' Previews the roll only after the course code and part pass the checks and the grids are
    ''' rebuilt from the current selections.
    ''' </summary>
    Private Sub cmdPrintPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrintPreview.Click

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


        SetGrid()

        ' Fewer than 6 rows means SetGrid left no student row after trimming its spare row.
        If Grid.Rows < 6 Then
            MsgBox("No any records are found.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The report flags and print settings are set before the preview dialog is shown.
        PrintReport()

        With New IntactPrinting.IntactPrinterSetup(strPrintSetupSource, PD)
            .ShowPrintPreviewDialog()
        End With

    End Sub

    ''' <summary>
    ''' Follows the same steps as preview, but opens the print dialog at the end instead of the
    ''' preview dialog.
    ''' </summary>
    Private Sub cmdPrintReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrintReport.Click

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

        SetGrid()

        ' The empty-grid check works as in preview: no student rows leaves Rows at 5.
        If Grid.Rows < 6 Then
            MsgBox("No any records are found.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        PrintReport()

        With New IntactPrinting.IntactPrinterSetup(strPrintSetupSource, PD)
            .ShowPrintDialog()
        End With

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub

End Class
