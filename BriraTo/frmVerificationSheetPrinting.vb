' Loads a nominal roll into a grid and prints one verification card for each ticked row, either to
' the printer or as a series of PNG files. Changing the session or the roll type refills the
' reference list through FillNominalRefID. Show List fills the grid from the regular or the
' improvement roll tables and sets the shared paper counts, semester and course fields. Print and
' Preview first call PrintReport, which loads layout sizes and resets the counters, and then the
' print dialog raises PD.PrintPage once per page. The fields iRw, iRow and Page carry the position
' from one PrintPage call to the next, so the grid must be filled before printing and PrintReport
' must run before each job.
Imports System.Data.OleDb
Imports System.Drawing
Imports IntactPrinting

Public Class frmVerificationSheetPrinting
    ''' <summary>
    ''' Permission record whose Print flag PD_PrintAC checks at the start of every page.
    ''' </summary>
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(913)

    ''' <summary>
    ''' Number appended to the output file name when pages are saved as PNG files; PrintReport sets
    ''' it to 1 and it is set back to 1 when a job finishes.
    ''' </summary>
    Dim Page As Long
    ''' <summary>
    ''' Current vertical drawing position, reset to the top margin on each page, then moved down by
    ''' HeightOfTitle and by Hight plus Gap after each card.
    ''' </summary>
    Dim YCo_ordinate As Single
    Dim LeftMarg, RightMarg As Single
    Dim RightAline, CenterAline As New StringFormat
    ''' <summary>
    ''' Title height, card height and gap between cards, all read by PrintReport from the print
    ''' setup with defaults 110, 170 and 40. With the defaults, card k on a page starts at top
    ''' margin + 110 + (k - 1) * 210.
    ''' </summary>
    Dim HeightOfTitle, Hight, Gap As Integer
    ''' <summary>
    ''' NoOfRows is the number of cards per page, default 4.
    ''' </summary>
    Dim NoOfCols, NoOfRows As Integer
    ''' <summary>
    ''' iRw is the grid row cursor and persists across PrintPage calls; iRow is the 1-based slot of
    ''' the next card on the current page.
    ''' </summary>
    Dim iRw, iRow As Integer
    ''' <summary>
    ''' Grid column where the next paper name is written while the grid is filled; paper columns
    ''' start at 10.
    ''' </summary>
    Dim iCol As Byte

    Dim cmd1 As OleDbCommand
    Dim dtRd1 As OleDbDataReader
    Dim PrintBmp As Bitmap
    ''' <summary>
    ''' Target for all drawing: the page's own Graphics, or the Graphics of PrintBmp when printing
    ''' to file.
    ''' </summary>
    Dim Gr As Graphics
    Dim sf As StringFormat = StringFormat.GenericTypographic
    Dim strPrintSetupSource As String

    ''' <summary>
    ''' Values from the selected roll's title row, set by the grid fill methods and read when
    ''' printing.
    ''' </summary>
    Dim SessionCode As Byte
    Dim strCourseCode, strPart As String
    Dim PartCSeqNo, byteSemesterNoNo, NoOfCP, NoOfOP As Byte
    Dim NominalType As String

    ''' <summary>
    ''' Working counters for laying out paper names in two columns on a card.
    ''' </summary>
    Dim tempCol, TempCtr1, TempCtr2, iLineSpace As Integer
    Dim MaxNoOfItemsInACol, tempYCoord As Integer


    ''' <summary>
    ''' Fills the session list, selects the current session from the globals and sets the widths of
    ''' the first six grid columns.
    ''' </summary>
    Private Sub frmVerificationSheetPrinting_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Dim Con As Object = New OleDbConnection
        With Con
            .ConnectionString = ConString
            .Open()
        End With
        MdiParent = MDIParent1

        Dim cmd As New OleDbCommand("Select SessionCode From P_Session", Con)
        Dim dtRd As OleDbDataReader
        dtRd = cmd.ExecuteReader
        While dtRd.Read
            ' SessionCode is read as a byte, so the list holds numeric session codes as text.
            cmbSessionCode.Items.Add(Trim(dtRd.GetByte(0)))
        End While
        cmd = Nothing : dtRd = Nothing

        strPrintSetupSource = "Verification Sheet"
        cmbSessionCode.Text = Trim(G__CUR_SESSIONCODE)
        lblSessionDesc.Text = G__CUR_SESSIONDESC
        SessionCode = G__CUR_SESSIONCODE

        ' Column 0 is the tick box, 1 the registration number, 2 the course code, 3 the part, and
        ' 4 and 5 the student and father names.
        Grid.Columns(0).Width = 50
        Grid.Columns(1).Width = 80
        Grid.Columns(2).Width = 100
        Grid.Columns(3).Width = 100
        Grid.Columns(4).Width = 200
        Grid.Columns(5).Width = 200


        Con.Close()
    End Sub


    Private Sub frmVerificationSheetPrinting_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        ' Keys.Escape (27) and Keys.Enter (13) equal the character codes of those keys, so
        ' comparing the character code with them works; Enter is turned into Tab to move focus.
        If KeyAscii = Keys.Escape Then
            ExitPoint()
        ElseIf KeyAscii = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbSessionCode_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles cmbSessionCode.SelectedValueChanged
        lblSessionDesc.Text = GetSessionDesciption(cmbSessionCode.Text)
        ' The text is converted to Byte implicitly, so it must be a number from 0 to 255.
        SessionCode = cmbSessionCode.Text
        ' The grid is cleared because its rows belong to a reference ID of the old session.
        Grid.RowCount = 0
        FillNominalRefID()
    End Sub

    Private Sub rbNominalRoll_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbNominalRoll.CheckedChanged
        ' The two roll types use different tables and a different number of grid columns, so the
        ' old rows are dropped.
        Grid.RowCount = 0
        FillNominalRefID()
    End Sub

    ''' <summary>
    ''' Lists the reference IDs of the chosen roll type for the current SessionCode, newest first by
    ''' RefNo ordering.
    ''' </summary>
    Private Sub FillNominalRefID()
        Dim Con As Object = New OleDbConnection
        With Con
            .ConnectionString = ConString
            .Open()
        End With

        Dim cmd As OleDbCommand
        If rbNominalRoll.Checked = True Then
            cmd = New OleDbCommand("Select RefNo From P_NominalRollTitle Where SessionCode=? Order By RefNo Desc", Con)
        Else
            cmd = New OleDbCommand("Select RefNo From P_NominalRollEmprovTitle Where SessionCode=? Order By RefNo Desc", Con)
        End If
        cmd.Parameters.Add(New OleDbParameter("@SessionCode", SessionCode))
        Dim dtRd As OleDbDataReader
        dtRd = cmd.ExecuteReader
        ' Cleared before filling so IDs from a previous session or roll type do not remain.
        cmbReferenceID.Items.Clear()
        While dtRd.Read
            cmbReferenceID.Items.Add(Trim(dtRd.GetString(0)))
        End While
        cmd = Nothing : dtRd = Nothing

        Con.Close()
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmdShowList_Click(sender As Object, e As System.EventArgs) Handles cmdShowList.Click
        If rbNominalRoll.Checked Then
            FillGridFromNominalRoll()
        Else
            FillGridFromNominalRollEmpv()
        End If
    End Sub

    ''' <summary>
    ''' Reads the regular roll's title row, builds 10 fixed columns plus one per compulsory and
    ''' optional paper, then adds one ticked row per student in SrNo order with that student's
    ''' chosen subject names.
    ''' </summary>
    Private Sub FillGridFromNominalRoll()
        Dim Con As Object = New OleDbConnection
        With Con
            .ConnectionString = ConString
            .Open()
        End With

        Dim cmd As New OleDbCommand("Select SessionCode,CourseCode,Part_Seq_No,NoOfPapers,NoOfOptionalPapers,NominalRollType,SemesterNo From P_NominalRollTitle Where RefNo=?", Con)
        cmd.Parameters.Add(New OleDbParameter("@RefNo", Trim(cmbReferenceID.Text)))
        Dim dtRd As OleDbDataReader
        dtRd = cmd.ExecuteReader
        ' With no title row for this RefNo, the shared fields keep whatever values they held
        ' before.
        If dtRd.Read = True Then
            strCourseCode = Trim(dtRd.GetString(1))
            strPart = Trim(GetPart(dtRd.GetString(1), dtRd.GetByte(2)))
            NoOfCP = dtRd.GetByte(3)
            NoOfOP = dtRd.GetByte(4)
            SessionCode = dtRd.GetByte(0)
            PartCSeqNo = dtRd.GetByte(2)
            NominalType = dtRd.GetString(5)
            byteSemesterNoNo = dtRd.GetByte(6)
        End If
        cmd = Nothing : dtRd = Nothing

        Dim ctr As Byte
        ' Example: NoOfCP 3 and NoOfOP 2 give 15 columns, with paper names in columns 10 to 14. A
        ' count of 0 makes its loop run zero times.
        Grid.ColumnCount = 10
        For ctr = 1 To NoOfCP
            Grid.ColumnCount = Grid.ColumnCount + 1
        Next
        For ctr = 1 To NoOfOP
            Grid.ColumnCount = Grid.ColumnCount + 1
        Next

        ' Students are matched to the roll's detail rows by Registration_No = RegNo.
        cmd = New OleDbCommand("Select RegNo,StudentName,FatherName,MotherName,DOB,Enrollment_No,EnrollmentType From P_Student,P_NominalRollDetails Where Registration_No=RegNo And RefNo=? Order By SrNo", Con)
        cmd.Parameters.Add(New OleDbParameter("@RefNo", Trim(cmbReferenceID.Text)))
        dtRd = cmd.ExecuteReader
        Dim iRow As Integer = 0
        Grid.RowCount = 0
        Dim rsSubject As OleDbDataReader
        While dtRd.Read
            ' iRow always equals the current row count here, so each student is appended at the
            ' end.
            Grid.Rows.Insert(iRow)
            ' Every row starts ticked, so all students print unless unticked.
            Grid.Item(0, iRow).Value = True
            Grid.Item(1, iRow).Value = dtRd.GetInt64(0)
            Grid.Item(2, iRow).Value = strCourseCode
            Grid.Item(3, iRow).Value = strPart
            Grid.Item(4, iRow).Value = dtRd.GetString(1)
            Grid.Item(5, iRow).Value = dtRd.GetString(2)
            Grid.Item(6, iRow).Value = dtRd.GetString(3)
            Grid.Item(7, iRow).Value = Format(dtRd.GetDateTime(4), "dd-MMM-yyyy")
            Grid.Item(8, iRow).Value = dtRd.GetString(5)
            Grid.Item(9, iRow).Value = dtRd.GetString(6)

            ' OleDb binds ? markers by position, not name, so Part_Seq_No is added twice to fill
            ' both markers in order.
            cmd = New OleDbCommand("Select SubjectName,SeqNo From P_Course_Subject Where CourseCode=? And Part_Seq_No=? And SubjectCode In (Select SubjectCode From P_SubjectsChoosen Where Registration_No=? And Part_Seq_No=? And SemesterNo=?) Order By SeqNo", Con)
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strCourseCode)))
            cmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartCSeqNo))
            cmd.Parameters.Add(New OleDbParameter("@Registration_No", dtRd.GetInt64(0)))
            cmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartCSeqNo))
            cmd.Parameters.Add(New OleDbParameter("@SemesterNo", byteSemesterNoNo))
            rsSubject = cmd.ExecuteReader

            iCol = 10
            ctr = 1
            ' Stops at the number of paper columns so extra chosen subjects do not run past the
            ' grid; fewer subjects leave the last paper cells empty.
            While rsSubject.Read And ctr <= (NoOfCP + NoOfOP)
                Grid.Item(iCol, iRow).Value = UCase(rsSubject.GetString(0))
                iCol = iCol + 1
                ctr = ctr + 1
            End While
            cmd = Nothing : rsSubject = Nothing

            iRow = iRow + 1
        End While


        Con.Close()
    End Sub


    ''' <summary>
    ''' Same as FillGridFromNominalRoll but for the improvement roll: only compulsory papers are
    ''' counted, the roll type is fixed, and each paper cell shows the student's subject with a
    ''' paper number.
    ''' </summary>
    Private Sub FillGridFromNominalRollEmpv()
        Dim Con As Object = New OleDbConnection
        With Con
            .ConnectionString = ConString
            .Open()
        End With

        Dim cmd As New OleDbCommand("Select SessionCode,CourseCode,Part_Seq_No,NoOfPapers,SemesterNo From P_NominalRollEmprovTitle Where RefNo=?", Con)
        cmd.Parameters.Add(New OleDbParameter("@RefNo", Trim(cmbReferenceID.Text)))
        Dim dtRd As OleDbDataReader
        dtRd = cmd.ExecuteReader
        If dtRd.Read = True Then
            strCourseCode = Trim(dtRd.GetString(1))
            strPart = Trim(GetPart(dtRd.GetString(1), dtRd.GetByte(2)))
            NoOfCP = dtRd.GetByte(3)
            SessionCode = dtRd.GetByte(0)
            PartCSeqNo = dtRd.GetByte(2)
            ' NoOfOP is not read from this table; this roll has no optional papers.
            NoOfOP = 0
            NominalType = "Emprovment"
            byteSemesterNoNo = dtRd.GetByte(4)
        End If
        cmd = Nothing : dtRd = Nothing

        ' Columns are 10, plus 1, plus NoOfCP; with NoOfCP 2 that is 13, and paper cells are
        ' filled from column 10 onward.
        Grid.ColumnCount = 10
        Grid.ColumnCount = Grid.ColumnCount + 1
        Dim ctr As Byte
        For ctr = 1 To NoOfCP
            Grid.ColumnCount = Grid.ColumnCount + 1
        Next

        ' SubjectCode (index 7) is the single subject the student is enrolled for in this roll.
        cmd = New OleDbCommand("Select RegNo,StudentName,FatherName,MotherName,DOB,Enrollment_No,EnrollmentType,SubjectCode From P_Student,P_NominalRollEmprovDetails Where Registration_No=RegNo And RefNo=? Order By SrNo", Con)
        cmd.Parameters.Add(New OleDbParameter("@RefNo", Trim(cmbReferenceID.Text)))
        dtRd = cmd.ExecuteReader
        Dim iRow As Integer = 0
        Grid.RowCount = 0
        Dim rsSubject As OleDbDataReader
        While dtRd.Read
            Grid.Rows.Insert(iRow)
            Grid.Item(0, iRow).Value = True
            Grid.Item(1, iRow).Value = dtRd.GetInt64(0)
            Grid.Item(2, iRow).Value = strCourseCode
            Grid.Item(3, iRow).Value = strPart
            Grid.Item(4, iRow).Value = dtRd.GetString(1)
            Grid.Item(5, iRow).Value = dtRd.GetString(2)
            Grid.Item(6, iRow).Value = dtRd.GetString(3)
            Grid.Item(7, iRow).Value = Format(dtRd.GetDateTime(4), "dd-MMM-yyyy")
            Grid.Item(8, iRow).Value = dtRd.GetString(5)
            Grid.Item(9, iRow).Value = dtRd.GetString(6)

            cmd = New OleDbCommand("Select PaperNo From P_NominalRollEmprovPapers Where RefNo=? And RegNo=? Order By PaperNo", Con)
            cmd.Parameters.Add(New OleDbParameter("@RefNo", Trim(cmbReferenceID.Text)))
            cmd.Parameters.Add(New OleDbParameter("@RegNo", dtRd.GetInt64(0)))
            rsSubject = cmd.ExecuteReader

            iCol = 10
            ctr = 1
            While rsSubject.Read And ctr <= NoOfCP
                ' Each cell is the description of the student's SubjectCode, a dash, and the paper
                ' number as formatted by getRomanNumber.
                Grid.Item(iCol, iRow).Value = GetSubjectDescToCode(strCourseCode, PartCSeqNo, dtRd.GetString(7)) & "-" & getRomanNumber(rsSubject.GetByte(0))
                iCol = iCol + 1
                ctr = ctr + 1
            End While
            cmd = Nothing : rsSubject = Nothing
            iRow = iRow + 1
        End While


        Con.Close()
    End Sub


    ''' <summary>
    ''' Sets the tick column on every row; only ticked rows are printed.
    ''' </summary>
    Private Sub ChkAll_CheckedChanged(sender As Object, e As System.EventArgs) Handles ChkAll.CheckedChanged
        Dim i As Integer
        Dim Ch As Boolean
        If ChkAll.CheckState = CheckState.Checked Then
            Ch = True
        Else
            Ch = False
        End If

        For i = 0 To Grid.RowCount - 1
            Grid.Item(0, i).Value = Ch
        Next i
    End Sub


    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        PD_PrintAC(sender, e)
    End Sub

    ''' <summary>
    ''' Draws one page: the title block, then ticked cards from row iRw until the page holds
    ''' NoOfRows cards or the grid ends, and sets HasMorePages when ticked rows remain.
    ''' </summary>
    Private Sub PD_PrintAC(ByRef sender As Object, ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        ' HasMorePages is not set on this path, so the job ends after this blank page.
        If Perm.Print <> "Y" Then
            MsgBox("You are not authorised to print(show) Verification Sheet.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim strPrintLayout As String = "Verification Sheet"

        ' Each entry reads the font, position, size and alignment of one named field in the
        ' Verification Sheet layout; a blank ViewName means that field is not drawn.
        Dim VL_RollNo As New ViewLayoutSetting.ViewLayout(strPrintLayout, "Roll Number")
        Dim VL_EnrolmentNo As New ViewLayoutSetting.ViewLayout(strPrintLayout, "Enrollment No.")
        Dim VL_StudentName As New ViewLayoutSetting.ViewLayout(strPrintLayout, "Student Name")
        Dim VL_FatherName As New ViewLayoutSetting.ViewLayout(strPrintLayout, "Father Name")
        Dim VL_MotherName As New ViewLayoutSetting.ViewLayout(strPrintLayout, "Mother Name")
        Dim VL_CourseCode As New ViewLayoutSetting.ViewLayout(strPrintLayout, "Course Code")
        Dim VL_CourseName As New ViewLayoutSetting.ViewLayout(strPrintLayout, "Course Name")
        Dim VL_CoursePart As New ViewLayoutSetting.ViewLayout(strPrintLayout, "Course Part")
        Dim VL_StudentSignature As New ViewLayoutSetting.ViewLayout(strPrintLayout, "Student Signature")
        Dim VL_StudentPhoto As New ViewLayoutSetting.ViewLayout(strPrintLayout, "Student Photo")


        Dim VL_NominalType As New ViewLayoutSetting.ViewLayout(strPrintLayout, "Private/Regular")


        Dim VL_Subject1 As New ViewLayoutSetting.ViewLayout(strPrintLayout, "Subjects Line1")
        Dim VL_Subject2 As New ViewLayoutSetting.ViewLayout(strPrintLayout, "Subjects Line2")
        Dim VL_Session As New ViewLayoutSetting.ViewLayout(strPrintLayout, "Session")


        Dim Con As Object = New OleDbConnection
        With Con
            .ConnectionString = ConString
            .Open()
        End With
        ' Photos and signatures are read from a separate image database through this second
        ' connection.
        Dim Conimage As Object = New OleDbConnection
        With Conimage
            .ConnectionString = OfficeSysImageConString
            .Open()
        End With
        ' The Finally below closes both connections on every exit from this block.
        Try

        YCo_ordinate = e.MarginBounds.Top
        LeftMarg = e.MarginBounds.Left


        ' When printing to file, the page is drawn on a bitmap six times the page bounds, so 850
        ' by 1100 becomes 5100 by 6600.
        If Trim(lblPath.Text) <> "" And chkPrintToFile.Checked = True Then
            PrintBmp = New Bitmap(e.PageBounds.Width * 6, e.PageBounds.Height * 6, e.Graphics)
            Gr = Graphics.FromImage(PrintBmp)
            Gr.Clear(Color.White)
        Else
            Gr = e.Graphics
        End If

        Try

            ' The title background image is optional; any read or draw error is ignored so the
            ' page still prints.
            cmd1 = New OleDbCommand("Select Picture From P_UsedPicture Where PictureID='VerificationTitle'", Con)
            dtRd1 = cmd1.ExecuteReader
            If dtRd1.Read Then
                Gr.DrawImage(GetImageFromRawdata(dtRd1.Item("Picture")), LeftMarg, YCo_ordinate)
            End If
        Catch ex As Exception

        End Try
        cmd1 = Nothing : dtRd1 = Nothing


        ' The title fields come from row iRw. On later pages that row is the next ticked one.
        ' Every row holds the same course and part.
        If Trim(VL_CourseCode.ViewName) <> "" And iRw < Grid.RowCount Then
            Gr.DrawString("  " & Grid.Item(2, iRw).Value, VL_CourseCode.fntFont, Brushes.Black, New RectangleF(LeftMarg + VL_CourseCode.LeftPosition, YCo_ordinate + VL_CourseCode.TopPositon, VL_CourseCode.Width, VL_CourseCode.Height), VL_CourseCode.Alignment)
        End If

        If Trim(VL_CoursePart.ViewName) <> "" And iRw < Grid.RowCount Then
            ' Semester 0 prints the part from grid column 3; any other value prints "Sem.-"
            ' followed by getRomanNumber of the semester.
            If byteSemesterNoNo = 0 Then
                Gr.DrawString("  " & Grid.Item(3, iRw).Value, VL_CoursePart.fntFont, Brushes.Black, New RectangleF(LeftMarg + VL_CoursePart.LeftPosition, YCo_ordinate + VL_CoursePart.TopPositon, VL_CoursePart.Width, VL_CoursePart.Height), VL_CoursePart.Alignment)
            Else
                Gr.DrawString("  Sem.-" & getRomanNumber(byteSemesterNoNo), VL_CoursePart.fntFont, Brushes.Black, New RectangleF(LeftMarg + VL_CoursePart.LeftPosition, YCo_ordinate + VL_CoursePart.TopPositon, VL_CoursePart.Width, VL_CoursePart.Height), VL_CoursePart.Alignment)
            End If
        End If

        If Trim(VL_CourseName.ViewName) <> "" And iRw < Grid.RowCount Then
            Gr.DrawString("  " & GetCourseDescToCourseCode(Grid.Item(2, iRw).Value), VL_CourseName.fntFont, Brushes.Black, New RectangleF(LeftMarg + VL_CourseName.LeftPosition, YCo_ordinate + VL_CourseName.TopPositon, VL_CourseName.Width, VL_CourseName.Height), VL_CourseName.Alignment)
        End If

        ' The session line needs no grid row, so it is drawn even when no rows remain.
        If Trim(VL_Session.ViewName) <> "" Then

            Gr.DrawString(Trim(GetSessionDesciption(SessionCode)), VL_Session.fntFont, Brushes.Black, New RectangleF(LeftMarg + VL_Session.LeftPosition, YCo_ordinate + VL_Session.TopPositon, VL_Session.Width, VL_Session.Height), VL_Session.Alignment)
        End If

        ' Cards start below the title block.
        YCo_ordinate = YCo_ordinate + HeightOfTitle
        ' The loop resumes at iRw as left by the previous page.
        While iRw < Grid.RowCount
            ' Unticked rows are passed over by the increment at the bottom of the loop.
            If Grid.Item(0, iRw).Value = True Then



                Try
                    ' The card background image is read and drawn at the top left of each card;
                    ' errors are ignored.
                    cmd1 = New OleDbCommand("Select Picture From P_UsedPicture Where PictureID='VerificationCard'", Con)
                    dtRd1 = cmd1.ExecuteReader
                    If dtRd1.Read Then
                        Gr.DrawImage(GetImageFromRawdata(dtRd1.Item("Picture")), LeftMarg, YCo_ordinate)
                    End If
                Catch ex As Exception

                End Try
                cmd1 = Nothing : dtRd1 = Nothing

                Try
                    If Trim(VL_StudentPhoto.ViewName) <> "" Then
                        ' The photo is looked up by the registration number in grid column 1 and
                        ' scaled into the layout box.
                        cmd1 = New OleDbCommand("Select PassportPhoto From P_Photograph Where Registration_No=?", Conimage)
                        cmd1.Parameters.Add(New OleDbParameter("@Registration_No", Grid.Item(1, iRw).Value))
                        dtRd1 = cmd1.ExecuteReader
                        If dtRd1.Read Then
                            Gr.DrawImage(GetImageFromRawdata(dtRd1.Item("PassportPhoto")), LeftMarg + VL_StudentPhoto.LeftPosition, YCo_ordinate + VL_StudentPhoto.TopPositon, VL_StudentPhoto.Width, VL_StudentPhoto.Height)
                        End If
                    End If

                Catch ex As Exception

                End Try
                cmd1 = Nothing : dtRd1 = Nothing

                Try
                    If Trim(VL_StudentSignature.ViewName) <> "" Then
                        cmd1 = New OleDbCommand("Select StampPhoto From P_Photograph Where Registration_No=?", Conimage)
                        cmd1.Parameters.Add(New OleDbParameter("@Registration_No", Grid.Item(1, iRw).Value))
                        dtRd1 = cmd1.ExecuteReader
                        If dtRd1.Read Then
                            Gr.DrawImage(GetImageFromRawdata(dtRd1.Item("StampPhoto")), LeftMarg + VL_StudentSignature.LeftPosition, YCo_ordinate + VL_StudentSignature.TopPositon, VL_StudentSignature.Width, VL_StudentSignature.Height)
                        End If
                    End If
                Catch ex As Exception

                End Try
                cmd1 = Nothing : dtRd1 = Nothing

                ' Each text field is drawn in a box offset from the left margin and from the
                ' current card's top.
                If Trim(VL_RollNo.ViewName) <> "" Then
                    Gr.DrawString(" " & Grid.Item(1, iRw).Value, VL_RollNo.fntFont, Brushes.Black, New RectangleF(LeftMarg + VL_RollNo.LeftPosition, YCo_ordinate + VL_RollNo.TopPositon, VL_RollNo.Width, VL_RollNo.Height), VL_RollNo.Alignment)
                End If

                If Trim(VL_EnrolmentNo.ViewName) <> "" Then
                    ' Column 8 holds Enrollment_No and column 9 holds EnrollmentType from the
                    ' student record.
                    Gr.DrawString(" " & Grid.Item(8, iRw).Value, VL_EnrolmentNo.fntFont, Brushes.Black, New RectangleF(LeftMarg + VL_EnrolmentNo.LeftPosition, YCo_ordinate + VL_EnrolmentNo.TopPositon, VL_EnrolmentNo.Width, VL_EnrolmentNo.Height), VL_EnrolmentNo.Alignment)
                End If

                If Trim(VL_StudentName.ViewName) <> "" Then
                    Gr.DrawString(UCase(Grid.Item(4, iRw).Value), VL_StudentName.fntFont, Brushes.Black, New RectangleF(LeftMarg + VL_StudentName.LeftPosition, YCo_ordinate + VL_StudentName.TopPositon, VL_StudentName.Width, VL_StudentName.Height), VL_StudentName.Alignment)
                End If

                If Trim(VL_FatherName.ViewName) <> "" Then
                    Gr.DrawString(UCase(Grid.Item(5, iRw).Value), VL_FatherName.fntFont, Brushes.Black, New RectangleF(LeftMarg + VL_FatherName.LeftPosition, YCo_ordinate + VL_FatherName.TopPositon, VL_FatherName.Width, VL_FatherName.Height), VL_FatherName.Alignment)
                End If

                If Trim(VL_MotherName.ViewName) <> "" Then
                    Gr.DrawString(UCase(Grid.Item(6, iRw).Value), VL_MotherName.fntFont, Brushes.Black, New RectangleF(LeftMarg + VL_MotherName.LeftPosition, YCo_ordinate + VL_MotherName.TopPositon, VL_MotherName.Width, VL_MotherName.Height), VL_MotherName.Alignment)
                End If

                If Trim(VL_NominalType.ViewName) <> "" Then
                    Gr.DrawString("  " & Grid.Item(9, iRw).Value, VL_NominalType.fntFont, Brushes.Black, New RectangleF(LeftMarg + VL_NominalType.LeftPosition, YCo_ordinate + VL_NominalType.TopPositon, VL_NominalType.Width, VL_NominalType.Height), VL_NominalType.Alignment)
                End If
                'Print Subject names

                If Trim(VL_Subject1.ViewName) <> "" Then
                    ' The first column lists papers 1 to MaxNoOfItemsInACol, each iLineSpace
                    ' lower. Example: 6 papers with max 4 prints papers 1 to 4 at Top, Top+35,
                    ' Top+70 and Top+105 with the default spacing, and exits with TempCtr1 = 4 and
                    ' tempCol = 13.
                    tempCol = 10
                    TempCtr1 = 1
                    TempCtr2 = NoOfCP + NoOfOP
                    tempYCoord = VL_Subject1.TopPositon
                    While (TempCtr1 <= TempCtr2)
                        ' Trim turns the counter into text, giving for example "1.  ENGLISH".
                        Gr.DrawString(Trim(TempCtr1) & ".  " & Grid.Item(tempCol, iRw).Value, VL_Subject1.fntFont, Brushes.Black, New RectangleF(LeftMarg + VL_Subject1.LeftPosition, YCo_ordinate + tempYCoord, VL_Subject1.Width, VL_Subject1.Height), VL_Subject1.Alignment)
                        If (TempCtr1 = MaxNoOfItemsInACol) Then
                            Exit While
                        End If
                        tempCol = tempCol + 1
                        TempCtr1 = TempCtr1 + 1
                        tempYCoord = tempYCoord + iLineSpace
                    End While
                End If

                ' Continues with the next paper. In the example above it starts at paper 5 in
                ' column 14 and prints papers 5 and 6; its exit check cannot match again because
                ' TempCtr1 is already past the maximum. With 3 papers, the first column ends with
                ' TempCtr1 = 4, so this starts at 5 and prints nothing.
                If Trim(VL_Subject2.ViewName) <> "" Then
                    tempYCoord = VL_Subject2.TopPositon
                    tempCol = tempCol + 1
                    TempCtr1 = TempCtr1 + 1

                    While (TempCtr1 <= TempCtr2)
                        Gr.DrawString(Trim(TempCtr1) & ".  " & Grid.Item(tempCol, iRw).Value, VL_Subject2.fntFont, Brushes.Black, New RectangleF(LeftMarg + VL_Subject2.LeftPosition, YCo_ordinate + tempYCoord, VL_Subject2.Width, VL_Subject2.Height), VL_Subject2.Alignment)
                        If (TempCtr1 = MaxNoOfItemsInACol) Then
                            Exit While
                        End If
                        tempCol = tempCol + 1
                        TempCtr1 = TempCtr1 + 1
                        tempYCoord = tempYCoord + iLineSpace
                    End While
                End If

                ' Moves to the next card slot; 210 with the defaults.
                YCo_ordinate = YCo_ordinate + Hight + Gap

                ' iRow counts ticked cards on this page from 1, so with NoOfRows 4 the fourth card
                ' ends the page.
                If iRow = NoOfRows Then
                    iRow = 1
                    If Trim(lblPath.Text) <> "" And chkPrintToFile.Checked = True Then
                        ' Str puts a leading space before a positive number, which Trim removes,
                        ' so a path of "sheet" with Page 2 saves "sheet2.png".
                        PrintBmp.Save(Trim(lblPath.Text) & Trim(Str(Page)) & ".png")
                        Page += 1
                        Gr.Dispose()
                        PrintBmp.Dispose()
                        PrintBmp = Nothing
                        Gr = Nothing
                    End If
                    ' Skip past the row just printed (and the unticked rows after it) before
                    ' leaving, because the loop's own increment at the bottom is not reached on
                    ' this path. The next PrintPage call resumes at the next ticked row; with none
                    ' left the page is the last, and the counters start again as at the end.
                    iRw += 1
                    While iRw < Grid.RowCount AndAlso Grid.Item(0, iRw).Value <> True : iRw += 1 : End While
                    e.HasMorePages = iRw < Grid.RowCount
                    If Not e.HasMorePages Then iRw = 0 : Page = 1
                    Con.Close()
                    Conimage.Close()
                    Exit Sub
                Else
                    iRow = iRow + 1
                End If
            End If
            ' Passes to the next grid row whether or not this one was printed.
            iRw += 1
        End While


        ' Save the last page, which the full-page branch above did not write.
        If Trim(lblPath.Text) <> "" And chkPrintToFile.Checked = True Then
            PrintBmp.Save(Trim(lblPath.Text) & Trim(Str(Page)) & ".png")
            Gr.Dispose()
            PrintBmp.Dispose()
            PrintBmp = Nothing
            Gr = Nothing
        End If


        'Reinitialise
        iRw = 0
        iRow = 1
        iCol = 1
        Page = 1

        Finally
            Con.Close()
            Conimage.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Prepares a print job by checking the file target, loading layout sizes from the print setup
    ''' with defaults, and resetting the page counters that PD_PrintAC relies on.
    ''' </summary>
    Private Sub PrintReport()

        ' A file path is needed only when print to file is ticked.
        If Trim(lblPath.Text) = "" And chkPrintToFile.Checked = True Then
            MsgBox("Must select the file in which you want to print.", MsgBoxStyle.Critical)
            cmdInFolder.Focus()
            Exit Sub
        End If


        RightAline.Alignment = StringAlignment.Far
        CenterAline.Alignment = StringAlignment.Center

        sf.FormatFlags = StringFormatFlags.LineLimit
        sf.Trimming = StringTrimming.Word

        Dim strSetupEnv As String
        ' Val reads the leading number of the setup text, so "150" gives 150 and text with no
        ' leading digits gives 0.
        strSetupEnv = GetPrintSetupEnvironment("Height Of Title", "Verification Sheet")
        If Trim(strSetupEnv) = "" Then
            HeightOfTitle = 110
        Else
            HeightOfTitle = Val(strSetupEnv)
        End If
        strSetupEnv = GetPrintSetupEnvironment("Height Of Card", "Verification Sheet")
        If Trim(strSetupEnv) = "" Then
            Hight = 170
        Else
            Hight = Val(strSetupEnv)
        End If
        strSetupEnv = GetPrintSetupEnvironment("Gaps Between Cards", "Verification Sheet")
        If Trim(strSetupEnv) = "" Then
            Gap = 40
        Else
            Gap = Val(strSetupEnv)
        End If
        ' Number of cards per page, checked against iRow in PD_PrintAC.
        strSetupEnv = GetPrintSetupEnvironment("Nos Of Card In A Page", "Verification Sheet")
        If Trim(strSetupEnv) = "" Then
            NoOfRows = 4
        Else
            NoOfRows = Val(strSetupEnv)
        End If

        strSetupEnv = GetPrintSetupEnvironment("Gaps Between Subjects", "Verification Sheet")
        If Trim(strSetupEnv) = "" Then
            iLineSpace = 35
        Else
            iLineSpace = Val(strSetupEnv)
        End If
        ' Number of paper names in the first subject column before the rest go to the second.
        strSetupEnv = GetPrintSetupEnvironment("Nos Of Subject In A Col", "Verification Sheet")
        If Trim(strSetupEnv) = "" Then
            MaxNoOfItemsInACol = 4
        Else
            MaxNoOfItemsInACol = Val(strSetupEnv)
        End If

        'Initialise
        iRw = 0
        ' iRow starts at 1 because PD_PrintAC compares it with NoOfRows before incrementing it.
        iRow = 1
        iCol = 1
        Page = 1

    End Sub

    ''' <summary>
    ''' Opens the page setup for this report's named setup source, bound to PD.
    ''' </summary>
    Private Sub cmdPageSetting_Click(sender As Object, e As System.EventArgs) Handles cmdPageSetting.Click
        Dim printset As IntactPrinterSetup = New IntactPrinterSetup(strPrintSetupSource, PD)
        printset.ShowPageSetupDialog()
    End Sub


    ''' <summary>
    ''' PrintReport runs first so the preview starts at the first row with current layout values.
    ''' </summary>
    Private Sub cmdPrintPreview_Click(sender As Object, e As System.EventArgs) Handles cmdPrintPreview.Click
        PrintReport()
        Dim printset As IntactPrinterSetup = New IntactPrinterSetup(strPrintSetupSource, PD)
        printset.ShowPrintPreviewDialog()
    End Sub

    Private Sub cmdPrintReport_Click(sender As Object, e As System.EventArgs) Handles cmdPrintReport.Click
        PrintReport()
        Dim printset As IntactPrinterSetup = New IntactPrinterSetup(strPrintSetupSource, PD)
        printset.ShowPrintDialog()
    End Sub

    ''' <summary>
    ''' The chosen name becomes the base path for the PNG pages when print to file is ticked.
    ''' </summary>
    Private Sub cmdInFolder_Click(sender As System.Object, e As System.EventArgs) Handles cmdInFolder.Click
        SaveFileDialog1.ShowDialog()
        lblPath.Text = SaveFileDialog1.FileName
    End Sub

End Class
