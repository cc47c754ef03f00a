' Lets a user pick a session and a nominal-roll reference, lists that roll's students in a grid
' with a tick column, and prints one card per ticked row, either to the printer or to one PNG
' image per page. The Nominal Roll option reads P_NominalRollTitle with its details and the
' students' chosen subjects; the other option reads the P_NominalRollEmprov tables and fills paper
' entries instead. Grid columns 0 to 9 hold the tick, registration number, course code, part,
' three names, date of birth, enrollment number and enrollment type, and subject text starts at
' column 10. PrintReport must run before each print or preview. It loads card size, spacing and
' layout settings and resets the counters that PD_PrintAC keeps in form fields while it draws
' cards across successive PrintPage calls. Field positions on each card come from ViewLayout
' entries named under "Admit Card".
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.IO

Public Class frmAdmitCardPrinting
    ''' <summary>
    ''' PD_PrintAC reads print permission from this object; any value other than "Y" stops cards
    ''' from being drawn.
    ''' </summary>
    Private Perm As New DatabaseLibrary.PermissionOnCCC(912)

    ''' <summary>
    ''' Page number added to PNG file names when printing to file; PrintReport and the end of each
    ''' job reset it to 1.
    ''' </summary>
    Dim Page As Long
    ''' <summary>
    ''' Current card origin on the page, as top and left edges to which every ViewLayout position is
    ''' added; each PrintPage call resets it to the margin corner.
    ''' </summary>
    Dim YCo_ordinate As Single
    Dim LeftMarg As Single
    Dim RightMarg As Single
    Dim RightAline As New StringFormat
    Dim CenterAline As New StringFormat
    ''' <summary>
    ''' Card width, height and gap between cards, in the same units as the page margins; PrintReport
    ''' loads them, with defaults of 510, 340 and 40.
    ''' </summary>
    Dim Wdth As Integer
    Dim Hight As Integer
    Dim Gap As Integer
    ''' <summary>
    ''' Cards per row and rows per page; the defaults of 2 and 2 put four cards on a page.
    ''' </summary>
    Dim NoOfCols As Integer
    Dim NoOfRows As Integer
    ''' <summary>
    ''' iRw is the grid row the next PrintPage call resumes from, iRow the 1-based card row on the
    ''' current page, and iCol the 1-based card column. iCol also serves as the grid column cursor
    ''' while subjects are loaded, so PrintReport must reset it before printing.
    ''' </summary>
    Dim iRw As Integer
    Dim iRow As Integer
    Dim iCol As Byte

    Private cmd1 As System.Data.OleDb.OleDbCommand
    Private dtRd1 As System.Data.OleDb.OleDbDataReader
    ''' <summary>
    ''' When printing to file, Gr draws into PrintBmp; otherwise Gr is the printer's own Graphics
    ''' for the page.
    ''' </summary>
    Private PrintBmp As Bitmap
    Private Gr As Graphics
    Private sf As StringFormat = StringFormat.GenericTypographic

    ''' <summary>
    ''' Key that names this report's print setup when the setup, preview and print dialogs are
    ''' opened.
    ''' </summary>
    Private strPrintSetupSource As String

    ''' <summary>
    ''' Session of the loaded roll; it filters the reference list, and each card's session text is
    ''' looked up from it.
    ''' </summary>
    Private SessionCode As Byte
    Private strCourseCode As String
    Private strPart As String
    Private PartCSeqNo As Byte

    ''' <summary>
    ''' Semester of the loaded roll; 0 makes the card show the part text, and any other value prints
    ''' a semester label instead.
    ''' </summary>
    Private byteSemesterNoNo As Byte

    ''' <summary>
    ''' Paper counts from the roll title. Their sum is how many subject columns follow column 10 and
    ''' how many subject lines each card prints; the improvement roll sets the second count to 0.
    ''' </summary>
    Private NoOfCP As Byte
    Private NoOfOP As Byte

    Private NominalType As String

    ''' <summary>
    ''' Fills the session list from P_Session, selects the current session from the global values,
    ''' and sizes the first six grid columns.
    ''' </summary>
    Private Sub frmAdmitCardPrinting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dbConnection As Object = New OleDb.OleDbConnection

        dbConnection.ConnectionString = DatabaseLibrary.ConString
        dbConnection.Open()

        Me.MdiParent = MDIParent1

        Dim Cmd As New System.Data.OleDb.OleDbCommand("Select SessionCode From P_Session", dbConnection)
        Dim RD As System.Data.OleDb.OleDbDataReader

        RD = Cmd.ExecuteReader
        Do While RD.Read()
            ' Byte session codes are added as text, so the combo's Text can later be converted
            ' back to a byte for SessionCode.
            cmbSessionCode.Items.Add(Trim(RD.GetByte(0)))
        Loop
        Cmd = Nothing
        RD = Nothing

        strPrintSetupSource = "Admit Card"

        ' SessionCode is set directly as well, so it holds the current session even before the
        ' user changes the selection.
        cmbSessionCode.Text = Trim(G__CUR_SESSIONCODE)
        lblSessionDesc.Text = G__CUR_SESSIONDESC
        SessionCode = G__CUR_SESSIONCODE

        Grid.Columns(0).Width = 50
        Grid.Columns(1).Width = 80
        Grid.Columns(2).Width = 100
        Grid.Columns(3).Width = 100
        Grid.Columns(4).Width = 200
        Grid.Columns(5).Width = 200

        dbConnection.Close()
    End Sub
    ''' <summary>
    ''' Escape closes the form and Enter is replaced by a Tab keystroke, so Enter moves focus to the
    ''' next control.
    ''' </summary>
    Private Sub frmAdmitCardPrinting_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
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
    ''' Reference numbers belong to a session, so changing the session clears the student rows and
    ''' reloads the list; the combo text is converted to a Byte here.
    ''' </summary>
    Private Sub cmbSessionCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSessionCode.SelectedValueChanged
        lblSessionDesc.Text = DatabaseLibrary.GetSessionDesciption(cmbSessionCode.Text)
        SessionCode = cmbSessionCode.Text

        Grid.RowCount = 0
        FillNominalRefID()
    End Sub

    ''' <summary>
    ''' The roll kind decides which title table supplies reference numbers, so switching it rebuilds
    ''' both the grid and the reference list.
    ''' </summary>
    Private Sub rbNominalRoll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbNominalRoll.CheckedChanged
        Grid.RowCount = 0
        FillNominalRefID()
    End Sub
    ''' <summary>
    ''' Lists reference numbers for the current SessionCode from the title table that matches the
    ''' selected roll kind, with the highest RefNo first as the column sorts.
    ''' </summary>
    Private Sub FillNominalRefID()
        Dim dbConnection As Object = New OleDb.OleDbConnection
        dbConnection.ConnectionString = DatabaseLibrary.ConString
        dbConnection.Open()

        Dim Cmd As System.Data.OleDb.OleDbCommand
        If rbNominalRoll.Checked = True Then
            Cmd = New System.Data.OleDb.OleDbCommand("Select RefNo From P_NominalRollTitle Where SessionCode=? Order By RefNo Desc", dbConnection)
        Else
            Cmd = New System.Data.OleDb.OleDbCommand("Select RefNo From P_NominalRollEmprovTitle Where SessionCode=? Order By RefNo Desc", dbConnection)
        End If
        ' OleDb binds ? placeholders by position, so the parameter name is only a label.
        Cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SessionCode", SessionCode))
        Dim RD As System.Data.OleDb.OleDbDataReader

        RD = Cmd.ExecuteReader
        cmbReferenceID.Items.Clear()
        Do While RD.Read()
            cmbReferenceID.Items.Add(Trim(RD.GetString(0)))
        Loop
        Cmd = Nothing
        RD = Nothing

        dbConnection.Close()
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Show List picks the loader that matches the roll kind; each loader replaces the grid rows
    ''' and sets the title fields that printing reads.
    ''' </summary>
    Private Sub cmdShowList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdShowList.Click
        If rbNominalRoll.Checked = True Then
            FillGridFromNominalRoll()
        Else
            FillGridFromNominalRollEmpv()
        End If
    End Sub

    ''' <summary>
    ''' Loads the title row for the chosen reference into form fields and adds one grid column per
    ''' paper. It then adds one row per student in SrNo order, each with that student's chosen
    ''' subjects.
    ''' </summary>
    Private Sub FillGridFromNominalRoll()
        Dim dbConnection As Object = New OleDb.OleDbConnection
        dbConnection.ConnectionString = DatabaseLibrary.ConString
        dbConnection.Open()
        Try

        Dim Cmd As System.Data.OleDb.OleDbCommand
        Cmd = New System.Data.OleDb.OleDbCommand("Select SessionCode,CourseCode,Part_Seq_No,NoOfPapers,NoOfOptionalPapers,NominalRollType,SemesterNo From P_NominalRollTitle Where RefNo=?", dbConnection)
        Cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@RefNo", Trim(cmbReferenceID.Text)))
        Dim RD As System.Data.OleDb.OleDbDataReader

        RD = Cmd.ExecuteReader
        ' When no title row matches, the fields keep the values of the roll loaded before.
        If RD.Read Then
            strCourseCode = Trim(RD.GetString(1))
            strPart = Trim(DatabaseLibrary.GetPart(RD.GetString(1), RD.GetByte(2)))

            NoOfCP = RD.GetByte(3)
            NoOfOP = RD.GetByte(4)

            SessionCode = RD.GetByte(0)
            PartCSeqNo = RD.GetByte(2)
            NominalType = RD.GetString(5)

            byteSemesterNoNo = RD.GetByte(6)
        End If
        Cmd = Nothing
        RD = Nothing

        Dim ZZ As Byte
        ' Adds NoOfCP + NoOfOP columns to whatever the grid already has; with 4 and 2 that is six
        ' more columns, holding subjects at indexes 10 to 15.
        For ZZ = 1 To NoOfCP
            Grid.ColumnCount = Grid.ColumnCount + 1
        Next ZZ
        For ZZ = 1 To NoOfOP
            Grid.ColumnCount = Grid.ColumnCount + 1
        Next ZZ

        Cmd = New System.Data.OleDb.OleDbCommand("Select RegNo,StudentName,FatherName,MotherName,DOB,Enrollment_No,EnrollmentType From P_Student,P_NominalRollDetails Where Registration_No=RegNo And RefNo=? Order By SrNo", dbConnection)
        Cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@RefNo", Trim(cmbReferenceID.Text)))
        RD = Cmd.ExecuteReader
        Dim RWS As Integer = 0

        Grid.RowCount = 0

        Do While RD.Read
            ' Rows are inserted at the running index RWS, which grows by one per student, so grid
            ' order follows SrNo.
            Grid.Rows.Insert(RWS)
            Grid.Item(0, RWS).Value = True
            Grid.Item(1, RWS).Value = RD.GetInt64(0)
            Grid.Item(2, RWS).Value = strCourseCode
            Grid.Item(3, RWS).Value = strPart
            Grid.Item(4, RWS).Value = RD.GetString(1)
            Grid.Item(5, RWS).Value = RD.GetString(2)
            Grid.Item(6, RWS).Value = RD.GetString(3)
            Grid.Item(7, RWS).Value = Format(RD.GetDateTime(4), "dd-MMM-yyyy")
            Grid.Item(8, RWS).Value = RD.GetString(5)
            Grid.Item(9, RWS).Value = RD.GetString(6)

            ' Subjects come from the course's list for this part, limited to those the student
            ' chose for the same part and semester, and sorted by SeqNo.
            Dim CmdSub As New System.Data.OleDb.OleDbCommand("Select SubjectName,SeqNo From P_Course_Subject Where CourseCode=? And Part_Seq_No=? And SubjectCode In (Select SubjectCode From P_SubjectsChoosen Where Registration_No=? And Part_Seq_No=? And SemesterNo=?) Order By SeqNo", dbConnection)
            CmdSub.Parameters.Add(New System.Data.OleDb.OleDbParameter("@CourseCode", Trim(strCourseCode)))
            CmdSub.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Part_Seq_No", PartCSeqNo))

            ' Parameters must follow the order of the ? marks: course, part, registration number,
            ' part again, then semester. The repeated name is harmless under positional binding.
            CmdSub.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Registration_No", RD.GetInt64(0)))
            CmdSub.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Part_Seq_No", PartCSeqNo))
            CmdSub.Parameters.Add(New System.Data.OleDb.OleDbParameter("@SemesterNo", byteSemesterNoNo))
            Dim RD1 As System.Data.OleDb.OleDbDataReader
            RD1 = CmdSub.ExecuteReader
            iCol = 10
            ZZ = 1
            ' At most NoOfCP + NoOfOP subjects are copied, in upper case, from column 10 onward.
            ' And evaluates both sides, so Read runs once more after the limit is reached, which
            ' only advances the reader.
            Do While RD1.Read And ZZ <= NoOfCP + NoOfOP
                Grid.Item(iCol, RWS).Value = UCase(RD1.GetString(0))
                iCol = iCol + 1
                ZZ = ZZ + 1
            Loop
            CmdSub = Nothing
            RD1 = Nothing
            RWS = RWS + 1
        Loop
        Finally
        ' Finally closes the connection even if a read or a grid write throws.
        dbConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same row layout as FillGridFromNominalRoll, but for the improvement roll. Only NoOfPapers is
    ''' read, optional papers are 0, and each subject cell names a paper rather than a chosen
    ''' subject.
    ''' </summary>
    Private Sub FillGridFromNominalRollEmpv()
        Dim dbConnection As Object = New OleDb.OleDbConnection
        dbConnection.ConnectionString = DatabaseLibrary.ConString
        dbConnection.Open()
        Try

        Dim Cmd As System.Data.OleDb.OleDbCommand
        Cmd = New System.Data.OleDb.OleDbCommand("Select SessionCode,CourseCode,Part_Seq_No,NoOfPapers,SemesterNo From P_NominalRollEmprovTitle Where RefNo=?", dbConnection)
        Cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@RefNo", Trim(cmbReferenceID.Text)))
        Dim RD As System.Data.OleDb.OleDbDataReader
        RD = Cmd.ExecuteReader
        If RD.Read Then
            strCourseCode = Trim(RD.GetString(1))
            strPart = Trim(DatabaseLibrary.GetPart(RD.GetString(1), RD.GetByte(2)))

            NoOfCP = RD.GetByte(3)
            NoOfOP = 0
            SessionCode = RD.GetByte(0)
            PartCSeqNo = RD.GetByte(2)

            NominalType = "Emprovment"

            byteSemesterNoNo = RD.GetByte(4)
        End If
        Cmd = Nothing
        RD = Nothing

        Dim ZZ As Byte
        ' One extra column is added besides one per paper.
        Grid.ColumnCount = Grid.ColumnCount + 1
        For ZZ = 1 To NoOfCP
            Grid.ColumnCount = Grid.ColumnCount + 1
        Next ZZ

        Cmd = New System.Data.OleDb.OleDbCommand("Select RegNo,StudentName,FatherName,MotherName,DOB,Enrollment_No,EnrollmentType,SubjectCode From P_Student,P_NominalRollEmprovDetails Where Registration_No=RegNo And RefNo=? Order By SrNo", dbConnection)
        Cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("@RefNo", Trim(cmbReferenceID.Text)))
        RD = Cmd.ExecuteReader
        Dim RWS As Integer = 0

        Grid.RowCount = 0

        Do While RD.Read
            Grid.Rows.Insert(RWS)
            Grid.Item(0, RWS).Value = True
            Grid.Item(1, RWS).Value = RD.GetInt64(0)
            Grid.Item(2, RWS).Value = strCourseCode
            Grid.Item(3, RWS).Value = strPart
            Grid.Item(4, RWS).Value = RD.GetString(1)
            Grid.Item(5, RWS).Value = RD.GetString(2)
            Grid.Item(6, RWS).Value = RD.GetString(3)
            Grid.Item(7, RWS).Value = Format(RD.GetDateTime(4), "dd-MMM-yyyy")
            Grid.Item(8, RWS).Value = RD.GetString(5)
            Grid.Item(9, RWS).Value = RD.GetString(6)

            ' Paper numbers listed for this student under the same reference, in ascending order.
            Dim CmdSub As New System.Data.OleDb.OleDbCommand("Select PaperNo From P_NominalRollEmprovPapers Where RefNo=? And RegNo=? Order By PaperNo", dbConnection)
            CmdSub.Parameters.Add(New System.Data.OleDb.OleDbParameter("@RefNo", Trim(cmbReferenceID.Text)))
            CmdSub.Parameters.Add(New System.Data.OleDb.OleDbParameter("@RegNo", RD.GetInt64(0)))

            Dim RD1 As System.Data.OleDb.OleDbDataReader
            RD1 = CmdSub.ExecuteReader
            iCol = 10
            ZZ = 1
            Do While RD1.Read And ZZ <= NoOfCP
                ' Every paper cell in a row uses the single SubjectCode from the student's detail
                ' row, joined by "-" to the text getRomanNumber returns for the paper number.
                Grid.Item(iCol, RWS).Value = DatabaseLibrary.GetSubjectDescToCode(strCourseCode, PartCSeqNo, RD.GetString(7)) & "-" & CommonLibrary.getRomanNumber(RD1.GetByte(0))
                iCol = iCol + 1
                ZZ = ZZ + 1
            Loop
            CmdSub = Nothing
            RD1 = Nothing
            RWS = RWS + 1
        Loop
        Finally
        dbConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets the tick in column 0 of every row to match the check-all box; an indeterminate state
    ''' counts as unticked.
    ''' </summary>
    Private Sub ChkAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkAll.CheckedChanged

        Dim Val As Boolean
        If ChkAll.CheckState = CheckState.Checked Then
            Val = True
        Else
            Val = False
        End If

        For ZZ As Integer = 0 To Grid.RowCount - 1
            Grid.Item(0, ZZ).Value = Val
        Next ZZ
    End Sub


#Region "Report Design Area"
    ''' <summary>
    ''' Each PrintPage event draws one page of cards through PD_PrintAC.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        PD_PrintAC(sender, e)
    End Sub
    ''' <summary>
    ''' Draws cards for ticked rows starting at iRw, placing them left to right and then top to
    ''' bottom, until the page holds NoOfCols times NoOfRows cards or the grid runs out. State that
    ''' has to last between pages is kept in form fields, so PrintReport must run before the job
    ''' starts.
    ''' </summary>
    Private Sub PD_PrintAC(ByRef sender As Object, ByRef e As System.Drawing.Printing.PrintPageEventArgs)

        ' The check runs on every page. When it fails, nothing is drawn and HasMorePages stays
        ' false, so the job ends.
        If Perm.Print <> "Y" Then
            MsgBox("You are not authorised to print(show) Admit Card.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim PrintRecto As String = "Admit Card"

        ' Each ViewLayout gives the position, size, font and alignment of one card field under the
        ' "Admit Card" report; a field whose ViewName is blank is not printed.
        Dim LayoutBottomRegNo As New ViewLayoutSetting.ViewLayout(PrintRecto, "Roll Number")
        Dim LayoutEnNo As New ViewLayoutSetting.ViewLayout(PrintRecto, "Enrollment No.")
        Dim LayoutName As New ViewLayoutSetting.ViewLayout(PrintRecto, "Student Name")
        Dim LayoutFatherName As New ViewLayoutSetting.ViewLayout(PrintRecto, "Father Name")
        Dim LayoutMatherName As New ViewLayoutSetting.ViewLayout(PrintRecto, "Mother Name")
        Dim LayoutCourseCode As New ViewLayoutSetting.ViewLayout(PrintRecto, "Course Code")
        Dim LayoutCourseName As New ViewLayoutSetting.ViewLayout(PrintRecto, "Course Name")
        Dim LayoutCoursePart As New ViewLayoutSetting.ViewLayout(PrintRecto, "Course Part")
        Dim LayoutSignture As New ViewLayoutSetting.ViewLayout(PrintRecto, "Student Signature")
        Dim LayoutStudentPhoto As New ViewLayoutSetting.ViewLayout(PrintRecto, "Student Photo")
        Dim LayoutDOB As New ViewLayoutSetting.ViewLayout(PrintRecto, "Date of Birth")
        Dim LayoutRegular As New ViewLayoutSetting.ViewLayout(PrintRecto, "Private/Regular")
        Dim LayoutSubjectLine1 As New ViewLayoutSetting.ViewLayout(PrintRecto, "Subjects Line1")
        Dim LayoutSubjectLine2 As New ViewLayoutSetting.ViewLayout(PrintRecto, "Subjects Line2")
        Dim LayoutSession As New ViewLayoutSetting.ViewLayout(PrintRecto, "Session")
        Dim LayoutSignature1 As New ViewLayoutSetting.ViewLayout(PrintRecto, "Signature1")
        Dim LayoutSignature2 As New ViewLayoutSetting.ViewLayout(PrintRecto, "Signature2")
        Dim LayoutSignature3 As New ViewLayoutSetting.ViewLayout(PrintRecto, "Signature3")
        Dim LayoutSignature4 As New ViewLayoutSetting.ViewLayout(PrintRecto, "Signature4")

        ' Fixed pictures come from the main database, while photos and signature stamps come from
        ' a separate image database.
        Dim TempDBConnection As Object
        TempDBConnection = New OleDb.OleDbConnection
        TempDBConnection.ConnectionString = DatabaseLibrary.ConString
        TempDBConnection.Open()

        Dim ImageConnection As Object
        ImageConnection = New OleDb.OleDbConnection
        ImageConnection.ConnectionString = DatabaseLibrary.OfficeSysImageConString
        ImageConnection.Open()

        ' Each page places its first card at the top-left margin corner.
        YCo_ordinate = e.MarginBounds.Top
        LeftMarg = e.MarginBounds.Left

        ' With a path chosen and Print to file ticked, drawing goes to an off-screen bitmap six
        ' times the page size. The bitmap is saved as PNG once a page is full or the rows run out.
        If Trim(lblPath.Text) <> "" And chkPrintToFile.Checked = True Then
            PrintBmp = New Bitmap(e.PageBounds.Width * 6, e.PageBounds.Height * 6, e.Graphics)
            Gr = Graphics.FromImage(PrintBmp)
            Gr.Clear(Color.White)
        Else
            Gr = e.Graphics
        End If

        ' iRw carries over from the previous page, so this loop resumes where that page stopped;
        ' unticked rows are passed without using a card slot.
        Do While iRw < Grid.RowCount
            If Grid.Item(0, iRw).Value = True Then
                'printing the Back logo 
                Try
                    ' The background picture is drawn first, at natural size and at the card
                    ' origin, so text and photos land on top of it; any failure here is ignored.
                    cmd1 = New System.Data.OleDb.OleDbCommand("Select Picture From P_UsedPicture Where PictureID='AdmitCard'", TempDBConnection)
                    dtRd1 = cmd1.ExecuteReader
                    If dtRd1.Read Then
                        Gr.DrawImage(GetImageFromRawdata(dtRd1.Item("Picture")), LeftMarg, YCo_ordinate)
                    End If
                Catch ex As Exception

                End Try
                cmd1 = Nothing
                dtRd1 = Nothing

                'printing the student's photo
                Try
                    If Trim(LayoutStudentPhoto.ViewName) <> "" Then
                        ' The photo is looked up by the registration number in column 1. A missing
                        ' row or a null photo leaves the slot blank, and an error is reported
                        ' while the card still prints.
                        cmd1 = New System.Data.OleDb.OleDbCommand("Select PassportPhoto From P_Photograph Where Registration_No=?", ImageConnection)
                        cmd1.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Registration_No", Grid.Item(1, iRw).Value))
                        dtRd1 = cmd1.ExecuteReader
                        If dtRd1.Read AndAlso Not IsDBNull(dtRd1.Item("PassportPhoto")) Then
                            Gr.DrawImage(GetImageFromRawdata(dtRd1.Item("PassportPhoto")), LeftMarg + LayoutStudentPhoto.LeftPosition, YCo_ordinate + LayoutStudentPhoto.TopPositon, LayoutStudentPhoto.Width, LayoutStudentPhoto.Height)
                        End If
                    End If
                Catch ex As Exception
                    MsgBox("Photo of Reg. No. " & Grid.Item(1, iRw).Value & " could not be printed: " & ex.Message, MsgBoxStyle.Exclamation)
                End Try
                cmd1 = Nothing
                dtRd1 = Nothing


                '   printing the student's sign
                Try
                    If Trim(LayoutSignture.ViewName) <> "" Then
                        ' The student's signature stamp follows the same rules as the photo.
                        cmd1 = New System.Data.OleDb.OleDbCommand("Select StampPhoto From P_Photograph Where Registration_No=?", ImageConnection)
                        cmd1.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Registration_No", Grid.Item(1, iRw).Value))
                        dtRd1 = cmd1.ExecuteReader
                        If dtRd1.Read AndAlso Not IsDBNull(dtRd1.Item("StampPhoto")) Then
                            Gr.DrawImage(GetImageFromRawdata(dtRd1.Item("StampPhoto")), LeftMarg + LayoutSignture.LeftPosition, YCo_ordinate + LayoutSignture.TopPositon, LayoutSignture.Width, LayoutSignture.Height)
                        End If
                    End If
                Catch ex As Exception
                    MsgBox("Signature of Reg. No. " & Grid.Item(1, iRw).Value & " could not be printed: " & ex.Message, MsgBoxStyle.Exclamation)
                End Try
                cmd1 = Nothing
                dtRd1 = Nothing

                'Signature1
                Try
                    ' Up to four fixed signature pictures are drawn, each only when its layout
                    ' entry is named; errors are ignored so that one missing picture does not stop
                    ' the card.
                    If Trim(LayoutSignature1.ViewName) <> "" Then
                        cmd1 = New System.Data.OleDb.OleDbCommand("Select Picture From P_UsedPicture Where PictureID='Signature1'", TempDBConnection)
                        dtRd1 = cmd1.ExecuteReader
                        If dtRd1.Read Then
                            Gr.DrawImage(GetImageFromRawdata(dtRd1.Item("Picture")), LeftMarg + LayoutSignature1.LeftPosition, YCo_ordinate + LayoutSignature1.TopPositon, LayoutSignature1.Width, LayoutSignature1.Height)
                        End If
                    End If
                Catch ex As Exception

                End Try
                cmd1 = Nothing
                dtRd1 = Nothing

                'Signature2
                Try
                    If Trim(LayoutSignature2.ViewName) <> "" Then
                        cmd1 = New System.Data.OleDb.OleDbCommand("Select Picture From P_UsedPicture Where PictureID='Signature2'", TempDBConnection)
                        dtRd1 = cmd1.ExecuteReader
                        If dtRd1.Read Then
                            Gr.DrawImage(GetImageFromRawdata(dtRd1.Item("Picture")), LeftMarg + LayoutSignature2.LeftPosition, YCo_ordinate + LayoutSignature2.TopPositon, LayoutSignature2.Width, LayoutSignature2.Height)
                        End If
                    End If
                Catch ex As Exception

                End Try
                cmd1 = Nothing
                dtRd1 = Nothing

                'Signature3
                Try
                    If Trim(LayoutSignature3.ViewName) <> "" Then
                        cmd1 = New System.Data.OleDb.OleDbCommand("Select Picture From P_UsedPicture Where PictureID='Signature3'", TempDBConnection)
                        dtRd1 = cmd1.ExecuteReader
                        If dtRd1.Read Then
                            Gr.DrawImage(GetImageFromRawdata(dtRd1.Item("Picture")), LeftMarg + LayoutSignature3.LeftPosition, YCo_ordinate + LayoutSignature3.TopPositon, LayoutSignature3.Width, LayoutSignature3.Height)
                        End If
                    End If
                Catch ex As Exception

                End Try
                cmd1 = Nothing
                dtRd1 = Nothing

                'Signature4
                Try
                    If Trim(LayoutSignature4.ViewName) <> "" Then
                        cmd1 = New System.Data.OleDb.OleDbCommand("Select Picture From P_UsedPicture Where PictureID='Signature4'", TempDBConnection)
                        dtRd1 = cmd1.ExecuteReader
                        If dtRd1.Read Then
                            Gr.DrawImage(GetImageFromRawdata(dtRd1.Item("Picture")), LeftMarg + LayoutSignature4.LeftPosition, YCo_ordinate + LayoutSignature4.TopPositon, LayoutSignature4.Width, LayoutSignature4.Height)
                        End If
                    End If
                Catch ex As Exception

                End Try
                cmd1 = Nothing
                dtRd1 = Nothing

                'printing the Left i.e RegNo
                If Trim(LayoutBottomRegNo.ViewName) <> "" Then
                    ' Text fields come from the grid columns the loaders filled: column 1 holds
                    ' the registration number, 8 the enrollment number, 4 to 6 the names in upper
                    ' case, 2 the course code, 7 the date of birth and 9 the enrollment type.
                    Gr.DrawString(" " & Grid.Item(1, iRw).Value, LayoutBottomRegNo.fntFont, Brushes.Black, New RectangleF(LeftMarg + LayoutBottomRegNo.LeftPosition, YCo_ordinate + LayoutBottomRegNo.TopPositon, LayoutBottomRegNo.Width, LayoutBottomRegNo.Height), LayoutBottomRegNo.Alignment)
                End If
                If Trim(LayoutEnNo.ViewName) <> "" Then
                    Gr.DrawString(" " & Grid.Item(8, iRw).Value, LayoutEnNo.fntFont, Brushes.Black, New RectangleF(LeftMarg + LayoutEnNo.LeftPosition, YCo_ordinate + LayoutEnNo.TopPositon, LayoutEnNo.Width, LayoutEnNo.Height), LayoutEnNo.Alignment)
                End If
                If Trim(LayoutName.ViewName) <> "" Then
                    Gr.DrawString(UCase(Grid.Item(4, iRw).Value), LayoutName.fntFont, Brushes.Black, New RectangleF(LeftMarg + LayoutName.LeftPosition, YCo_ordinate + LayoutName.TopPositon, LayoutName.Width, LayoutName.Height), LayoutName.Alignment)
                End If
                If Trim(LayoutFatherName.ViewName) <> "" Then
                    Gr.DrawString(UCase(Grid.Item(5, iRw).Value), LayoutFatherName.fntFont, Brushes.Black, New RectangleF(LeftMarg + LayoutFatherName.LeftPosition, YCo_ordinate + LayoutFatherName.TopPositon, LayoutFatherName.Width, LayoutFatherName.Height), LayoutFatherName.Alignment)
                End If
                If Trim(LayoutMatherName.ViewName) <> "" Then
                    Gr.DrawString(UCase(Grid.Item(6, iRw).Value), LayoutMatherName.fntFont, Brushes.Black, New RectangleF(LeftMarg + LayoutMatherName.LeftPosition, YCo_ordinate + LayoutMatherName.TopPositon, LayoutMatherName.Width, LayoutMatherName.Height), LayoutMatherName.Alignment)
                End If
                If Trim(LayoutCourseCode.ViewName) <> "" Then
                    Gr.DrawString("  " & Grid.Item(2, iRw).Value, LayoutCourseCode.fntFont, Brushes.Black, New RectangleF(LeftMarg + LayoutCourseCode.LeftPosition, YCo_ordinate + LayoutCourseCode.TopPositon, LayoutCourseCode.Width, LayoutCourseCode.Height), LayoutCourseCode.Alignment)
                End If
                If Trim(LayoutCoursePart.ViewName) <> "" Then
                    ' The semester belongs to the loaded roll, not to each row, so every card in a
                    ' job shows the same part or semester label.
                    If byteSemesterNoNo = 0 Then
                        Gr.DrawString("  " & Grid.Item(3, iRw).Value, LayoutCoursePart.fntFont, Brushes.Black, New RectangleF(LeftMarg + LayoutCoursePart.LeftPosition, YCo_ordinate + LayoutCoursePart.TopPositon, LayoutCoursePart.Width, LayoutCoursePart.Height), LayoutCoursePart.Alignment)
                    Else
                        Gr.DrawString("  Sem.-" & getRomanNumber(byteSemesterNoNo), LayoutCoursePart.fntFont, Brushes.Black, New RectangleF(LeftMarg + LayoutCoursePart.LeftPosition, YCo_ordinate + LayoutCoursePart.TopPositon, LayoutCoursePart.Width, LayoutCoursePart.Height), LayoutCoursePart.Alignment)
                    End If
                End If
                If Trim(LayoutCourseName.ViewName) <> "" Then
                    ' The course name is looked up from the course code for each card.
                    Gr.DrawString("  " & DatabaseLibrary.GetCourseDescToCourseCode(Grid.Item(2, iRw).Value), LayoutCourseName.fntFont, Brushes.Black, New RectangleF(LeftMarg + LayoutCourseName.LeftPosition, YCo_ordinate + LayoutCourseName.TopPositon, LayoutCourseName.Width, LayoutCourseName.Height), LayoutCourseName.Alignment)
                End If
                If Trim(LayoutDOB.ViewName) <> "" Then
                    Gr.DrawString("  " & Grid.Item(7, iRw).Value, LayoutDOB.fntFont, Brushes.Black, New RectangleF(LeftMarg + LayoutDOB.LeftPosition, YCo_ordinate + LayoutDOB.TopPositon, LayoutDOB.Width, LayoutDOB.Height), LayoutDOB.Alignment)
                End If
                If Trim(LayoutRegular.ViewName) <> "" Then
                    Gr.DrawString("  " & Grid.Item(9, iRw).Value, LayoutRegular.fntFont, Brushes.Black, New RectangleF(LeftMarg + LayoutRegular.LeftPosition, YCo_ordinate + LayoutRegular.TopPositon, LayoutRegular.Width, LayoutRegular.Height), LayoutRegular.Alignment)
                End If
                If Trim(LayoutSubjectLine1.ViewName) <> "" Then
                    tempCol = 10
                    TempCtr1 = 1
                    TempCtr2 = NoOfCP + NoOfOP
                    tempYCoord = LayoutSubjectLine1.TopPositon
                    Do While TempCtr1 <= TempCtr2
                        Gr.DrawString(Trim(TempCtr1) & ".  " & Grid.Item(tempCol, iRw).Value, LayoutSubjectLine1.fntFont, Brushes.Black, New RectangleF(LeftMarg + LayoutSubjectLine1.LeftPosition, YCo_ordinate + tempYCoord, LayoutSubjectLine1.Width, LayoutSubjectLine1.Height), LayoutSubjectLine1.Alignment)
                        If TempCtr1 = MaxNoOfItemsInACol Then Exit Do
                        tempCol = tempCol + 1
                        TempCtr1 = TempCtr1 + 1
                        tempYCoord = tempYCoord + iLineSpace
                    Loop
                End If
                If Trim(LayoutSubjectLine2.ViewName) <> "" Then
                    tempYCoord = LayoutSubjectLine2.TopPositon
                    tempCol = tempCol + 1
                    TempCtr1 = TempCtr1 + 1
                    Do While TempCtr1 <= TempCtr2
                        Gr.DrawString(Trim(TempCtr1) & ".  " & Grid.Item(tempCol, iRw).Value, LayoutSubjectLine2.fntFont, Brushes.Black, New RectangleF(LeftMarg + LayoutSubjectLine2.LeftPosition, YCo_ordinate + tempYCoord, LayoutSubjectLine2.Width, LayoutSubjectLine2.Height), LayoutSubjectLine2.Alignment)
                        If TempCtr1 = MaxNoOfItemsInACol Then Exit Do
                        tempCol = tempCol + 1
                        TempCtr1 = TempCtr1 + 1
                        tempYCoord = tempYCoord + iLineSpace
                    Loop
                End If
                If Trim(LayoutSession.ViewName) <> "" Then
                    ' Session text comes from SessionCode, which the last loaded roll set.
                    Gr.DrawString(Trim(DatabaseLibrary.GetSessionDesciption(SessionCode)), LayoutSession.fntFont, Brushes.Black, New RectangleF(LeftMarg + LayoutSession.LeftPosition, YCo_ordinate + LayoutSession.TopPositon, LayoutSession.Width, LayoutSession.Height), LayoutSession.Alignment)
                End If
                ' Moves to the next card slot: right by Wdth + Gap, or after the last column back
                ' to the left margin and down by Hight + Gap. With the defaults, cards sit at left
                ' offsets 0 and 550 and top offsets 0 and 380.
                iCol = iCol + 1
                LeftMarg = LeftMarg + Wdth + Gap
                If iCol = NoOfCols + 1 Then
                    iCol = 1
                    LeftMarg = e.MarginBounds.Left
                    YCo_ordinate = YCo_ordinate + Hight + Gap
                    ' When printing to file, a full page is saved under the chosen path followed
                    ' by the page number and ".png". The bitmap is then released so the next page
                    ' creates a new one.
                    If iRow = NoOfRows Then
                        iRow = 1
                        If Trim(lblPath.Text) <> "" And chkPrintToFile.Checked = True Then
                            PrintBmp.Save(Trim(lblPath.Text) & Trim(Str(Page)) & ".png")
                            Page = Page + 1
                            Gr.Dispose()
                            PrintBmp.Dispose()
                            PrintBmp = Nothing
                            Gr = Nothing
                        End If
                        ' Exit Sub below skips the loop's own increment, so the row just drawn
                        ' (and the unticked rows after it) is passed here. Without this, the next
                        ' page would start with the same card again; with no ticked row left the
                        ' page is the last, and the counters start again as at the end.
                        iRw = iRw + 1
                        Do While iRw < Grid.RowCount AndAlso Grid.Item(0, iRw).Value <> True : iRw = iRw + 1 : Loop
                        e.HasMorePages = iRw < Grid.RowCount
                        If Not e.HasMorePages Then iRw = 0 : Page = 1
                        ' Both connections are opened on every page, so they are closed before
                        ' returning.
                        TempDBConnection.Close()
                        ImageConnection.Close()
                        Exit Sub
                    Else
                        iRow = iRow + 1
                    End If
                End If
            End If
            iRw = iRw + 1
        Loop
        ' All rows have been scanned, so the partly filled last page is saved and the counters
        ' return to their starting values, letting the next job begin at the first row.
        ' HasMorePages is left false, which ends the job.
        If Trim(lblPath.Text) <> "" And chkPrintToFile.Checked = True Then
            PrintBmp.Save(Trim(lblPath.Text) & Trim(Str(Page)) & ".png")
            Gr.Dispose()
            PrintBmp.Dispose()
            PrintBmp = Nothing
            Gr = Nothing
        End If
        iRw = 0
        iRow = 1
        iCol = 1
        Page = 1
        TempDBConnection.Close()
        ImageConnection.Close()

    End Sub
    Dim tempCol As Integer
    Dim TempCtr1 As Integer
    Dim TempCtr2 As Integer
    Dim iLineSpace As Integer
    Dim MaxNoOfItemsInACol As Integer
    Dim tempYCoord As Integer

    ''' <summary>
    ''' Prepares a print job. It requires a file name when Print to file is ticked, loads card
    ''' geometry and subject settings from the print setup store with fixed defaults, and resets the
    ''' page counters.
    ''' </summary>
    Private Sub PrintReport()
        If Trim(lblPath.Text) = "" And chkPrintToFile.Checked = True Then
            MsgBox("Must select the file in which you want to print.", MsgBoxStyle.Critical)
            cmdInFolder.Focus()
            Exit Sub
        End If

        RightAline.Alignment = StringAlignment.Far
        CenterAline.Alignment = StringAlignment.Center
        sf.FormatFlags = StringFormatFlags.LineLimit
        sf.Trimming = StringTrimming.Word

        Dim TempVal As String
        ' A blank setting uses the default; otherwise Val reads the leading number, so text that
        ' does not start with a number gives 0.
        TempVal = DatabaseLibrary.GetPrintSetupEnvironment("Width Of Card", "Admit Card")
        If Trim(TempVal) = "" Then
            Wdth = 510
        Else
            Wdth = Val(TempVal)
        End If

        TempVal = DatabaseLibrary.GetPrintSetupEnvironment("Height Of Card", "Admit Card")
        If Trim(TempVal) = "" Then
            Hight = 340
        Else
            Hight = Val(TempVal)
        End If

        TempVal = DatabaseLibrary.GetPrintSetupEnvironment("Gaps Between Cards", "Admit Card")
        If Trim(TempVal) = "" Then
            Gap = 40
        Else
            Gap = Val(TempVal)
        End If

        ' The value stored under the Vertical key sets cards per row, and the value under the
        ' Horizental key sets rows per page.
        TempVal = DatabaseLibrary.GetPrintSetupEnvironment("Nos Of Card Vertical", "Admit Card")
        If Trim(TempVal) = "" Then
            NoOfCols = 2
        Else
            NoOfCols = Val(TempVal)
        End If

        TempVal = DatabaseLibrary.GetPrintSetupEnvironment("Nos Of Card Horizental", "Admit Card")
        If Trim(TempVal) = "" Then
            NoOfRows = 2
        Else
            NoOfRows = Val(TempVal)
        End If

        TempVal = DatabaseLibrary.GetPrintSetupEnvironment("Gaps Between Subjects", "Admit Card")
        If Trim(TempVal) = "" Then
            iLineSpace = 15
        Else
            iLineSpace = Val(TempVal)
        End If

        TempVal = DatabaseLibrary.GetPrintSetupEnvironment("Nos Of Subject In A Col", "Admit Card")
        If Trim(TempVal) = "" Then
            MaxNoOfItemsInACol = 3
        Else
            MaxNoOfItemsInACol = Val(TempVal)
        End If

        ' Resetting here lets a new preview or print start at the first grid row, even if an
        ' earlier job stopped part way.
        iRw = 0
        iRow = 1
        iCol = 1
        Page = 1
    End Sub
#End Region

    ''' <summary>
    ''' Page setup does not call PrintReport, so it changes printer settings without touching card
    ''' state.
    ''' </summary>
    Private Sub cmdPageSetting_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPageSetting.Click
        Dim IPS As New IntactPrinting.IntactPrinterSetup(strPrintSetupSource, PD)
        IPS.ShowPageSetupDialog()
    End Sub

    ''' <summary>
    ''' Preview and print both run PrintReport first, so card sizes and counters are fresh when PD
    ''' raises PrintPage.
    ''' </summary>
    Private Sub cmdPrintPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrintPreview.Click
        PrintReport()
        Dim IPS As New IntactPrinting.IntactPrinterSetup(strPrintSetupSource, PD)
        IPS.ShowPrintPreviewDialog()
    End Sub

    Private Sub cmdPrintReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrintReport.Click
        PrintReport()
        Dim IPS As New IntactPrinting.IntactPrinterSetup(strPrintSetupSource, PD)
        IPS.ShowPrintDialog()
    End Sub

    ''' <summary>
    ''' The chosen file name becomes the base name for the per-page PNG files.
    ''' </summary>
    Private Sub cmdInFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdInFolder.Click
        SaveFileDialog1.ShowDialog()
        lblPath.Text = SaveFileDialog1.FileName
    End Sub
End Class
