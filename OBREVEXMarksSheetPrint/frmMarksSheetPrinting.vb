Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports LorviRex

''' <summary>
''' Marks sheet printing: one page for each ticked student of a session, course, part and semester,
''' from the marks entered for the marks sheet (P_MarksOnMarksSheet), the papers' maximum and pass
''' marks (P_Papers_Subject) and the roll numbers (P_RollNumbers, else P_MarksSheetInfo), read
''' through LorviRex's OBREVEXEnvironment; the rights are those of service 914 (PermissionOfUser).
''' </summary>
Public Class frmMarksSheetPrinting
    Dim OBREVEXEnv As OBREVEXEnvironment
    Dim Perm As PermissionOfUser
    Dim SessionCode As Byte
    Dim CourseCode As String = ""
    Dim PartSeqNo, SemesterNo As Byte
    ' The grid row whose marks sheet the next page prints.
    Dim iRw As Integer

    Private Sub frmMarksSheetPrinting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OBREVEXEnv = New OBREVEXEnvironment
        Perm = New PermissionOfUser(914)

        Dim Con As New OleDbConnection(OBREVEXEnv.ConString)
        Con.Open()
        Dim cmd As New OleDbCommand("Select SessionCode From P_Session Order By SessionCode", Con)
        Dim dr As OleDbDataReader = cmd.ExecuteReader
        While dr.Read
            cmbSessionCode.Items.Add(Trim(dr.GetByte(0)))
        End While
        cmd = New OleDbCommand("Select CourseCode From P_Course Where Active='Y' Order By CourseCode", Con)
        dr = cmd.ExecuteReader
        While dr.Read
            cmbCourseCode.Items.Add(Trim(dr.GetString(0)))
        End While
        Con.Close()
        ' Selecting the current session fills its description.
        cmbSessionCode.Text = Trim(OBREVEXEnv.G__CUR_SESSIONCODE)
    End Sub

    Private Sub frmMarksSheetPrinting_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(27) Then
            Me.Close()
        ElseIf e.KeyChar = Chr(13) And Not TypeOf Me.ActiveControl Is DataGridView Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub cmbSessionCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSessionCode.SelectedValueChanged
        SessionCode = Val(cmbSessionCode.Text)
        Dim Con As New OleDbConnection(OBREVEXEnv.ConString)
        Con.Open()
        Dim cmd As New OleDbCommand("Select SessionDesc From P_Session Where SessionCode=?", Con)
        cmd.Parameters.Add(New OleDbParameter("@SessionCode", SessionCode))
        lblSessionDesc.Text = Trim(cmd.ExecuteScalar & "")
        Con.Close()
        Grid.Rows.Clear()
    End Sub

    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        CourseCode = Trim(cmbCourseCode.Text)
        Dim Con As New OleDbConnection(OBREVEXEnv.ConString)
        Con.Open()
        Dim cmd As New OleDbCommand("Select Course_Desc From P_Course Where CourseCode=?", Con)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", CourseCode))
        txtCourseDescription.Text = Trim(cmd.ExecuteScalar & "")
        cmd = New OleDbCommand("Select Part From P_Course_Part Where CourseCode=? Order By Part_Seq_No", Con)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", CourseCode))
        Dim dr As OleDbDataReader = cmd.ExecuteReader
        cmbPart.Items.Clear()
        While dr.Read
            cmbPart.Items.Add(Trim(dr.GetString(0)))
        End While
        Con.Close()
        PartSeqNo = 0
        SetSemesters()
    End Sub

    Private Sub cmbPart_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPart.SelectedValueChanged
        PartSeqNo = OBREVEXEnv.GetPartSeqNo(CourseCode, cmbPart.Text)
        SetSemesters()
    End Sub

    ''' <summary>
    ''' A course in semesters has two in each part (part 2: semesters 3 and 4, the odd one picked
    ''' first); any other course has the one semester "0", as the marks are entered.
    ''' </summary>
    Private Sub SetSemesters()
        cmbSemester.Items.Clear()
        If Trim(OBREVEXEnv.IsSemesterSystem(CourseCode)) = "Y" Then
            lblSemester.Enabled = True
            cmbSemester.Enabled = True
            If PartSeqNo > 0 Then
                cmbSemester.Items.Add(PartSeqNo * 2 - 1)
                cmbSemester.Items.Add(PartSeqNo * 2)
                cmbSemester.Text = PartSeqNo * 2 - 1
            End If
        Else
            lblSemester.Enabled = False
            cmbSemester.Enabled = False
            cmbSemester.Items.Add("0")
            cmbSemester.Text = "0"
        End If
        SemesterNo = Val(cmbSemester.Text)
        Grid.Rows.Clear()
    End Sub

    Private Sub cmbSemester_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSemester.SelectedValueChanged
        SemesterNo = Val(cmbSemester.Text)
        Grid.Rows.Clear()
    End Sub

    ''' <summary>The course's students that have marks on the marks sheet of this session, part and semester.</summary>
    Private Sub cmdShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowList.Click
        Grid.Rows.Clear()
        Dim Con As New OleDbConnection(OBREVEXEnv.ConString)
        Con.Open()
        Dim cmd As New OleDbCommand("Select Registration_No,StudentName From P_Student Where CourseCode=? And Registration_No In (Select RegNo From P_MarksOnMarksSheet Where SessionCode=? And PartSeqNo=? And SemesterNo=?) Order By Registration_No", Con)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", CourseCode))
        cmd.Parameters.Add(New OleDbParameter("@SessionCode", SessionCode))
        cmd.Parameters.Add(New OleDbParameter("@PartSeqNo", PartSeqNo))
        cmd.Parameters.Add(New OleDbParameter("@SemesterNo", SemesterNo))
        Dim dr As OleDbDataReader = cmd.ExecuteReader
        While dr.Read
            Dim RegNo As Long = dr.GetInt64(0)
            Grid.Rows.Add(ChkAll.Checked, RegNo, Trim(OBREVEXEnv.getRollNoOfStudent(RegNo, PartSeqNo, SemesterNo)), Trim(dr.GetString(1)), Trim(OBREVEXEnv.GetMotherName(RegNo)))
        End While
        Con.Close()
    End Sub

    Private Sub ChkAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkAll.CheckedChanged
        For i As Integer = 0 To Grid.RowCount - 1
            Grid.Item(0, i).Value = ChkAll.Checked
        Next
    End Sub

    ''' <summary>
    ''' The lines of a student's marks sheet as the page prints them: each subject's name, then a line
    ''' for each of its papers (name; maximum, pass and obtained marks, external then internal;
    ''' maximum and obtained total), then the totals and the result. Absent marks read "ABS" and null
    ''' (not entered) marks "-"; neither counts in a total. The result is PASS when in every paper
    ''' each part that has maximum marks is obtained at or above its pass marks.
    ''' </summary>
    Public Function MarksSheet(ByVal RegNo As Long) As List(Of String())
        Dim Lines As New List(Of String())
        Dim TotMaxExt, TotMaxInt, TotObtExt, TotObtInt As Integer
        Dim Failed As Boolean = False
        Dim Con As New OleDbConnection(OBREVEXEnv.ConString)
        Con.Open()
        Dim cmd As New OleDbCommand("Select SubjectCode,SubjectName From P_Course_Subject Where CourseCode=? And Part_Seq_No=? And SemesterNo=? And SubjectCode In (Select SubjectCode From P_MarksOnMarksSheet Where SessionCode=? And RegNo=? And PartSeqNo=? And SemesterNo=?) Order By SeqNo", Con)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", CourseCode))
        cmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
        cmd.Parameters.Add(New OleDbParameter("@SemesterNo", SemesterNo))
        cmd.Parameters.Add(New OleDbParameter("@SessionCode", SessionCode))
        cmd.Parameters.Add(New OleDbParameter("@RegNo", RegNo))
        cmd.Parameters.Add(New OleDbParameter("@PartSeqNo", PartSeqNo))
        cmd.Parameters.Add(New OleDbParameter("@SemesterNo", SemesterNo))
        Dim Subjects As OleDbDataReader = cmd.ExecuteReader
        While Subjects.Read
            Dim SubjectCode As String = Trim(Subjects.GetString(0))
            Lines.Add(New String() {Trim(Subjects.GetString(1)), "", "", "", "", "", "", "", ""})
            cmd = New OleDbCommand("Select PaperNo,PaperName From P_Papers_Subject Where CourseCode=? And Part_Seq_No=? And SemesterNo=? And SubjectCode=? Order By PaperNo", Con)
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", CourseCode))
            cmd.Parameters.Add(New OleDbParameter("@Part_Seq_No", PartSeqNo))
            cmd.Parameters.Add(New OleDbParameter("@SemesterNo", SemesterNo))
            cmd.Parameters.Add(New OleDbParameter("@SubjectCode", SubjectCode))
            Dim Papers As OleDbDataReader = cmd.ExecuteReader
            While Papers.Read
                Dim PaperNo As Byte = Papers.GetByte(0)
                Dim MaxExt As Integer = OBREVEXEnv.GetMaxMarksExt(CourseCode, PartSeqNo, SemesterNo, SubjectCode, PaperNo)
                Dim MaxInt As Integer = OBREVEXEnv.GetMaxMarksInt(CourseCode, PartSeqNo, SemesterNo, SubjectCode, PaperNo)
                Dim PassExt As Integer = OBREVEXEnv.GetPassMarksExt(CourseCode, PartSeqNo, SemesterNo, SubjectCode, PaperNo)
                Dim PassInt As Integer = OBREVEXEnv.GetPassMarksInt(CourseCode, PartSeqNo, SemesterNo, SubjectCode, PaperNo)
                Dim ObtExt As Short = OBREVEXEnv.getMarksExtOfStudent(SessionCode, RegNo, PartSeqNo, SemesterNo, SubjectCode, PaperNo)
                Dim ObtInt As Short = OBREVEXEnv.getMarksIntOfStudent(SessionCode, RegNo, PartSeqNo, SemesterNo, SubjectCode, PaperNo)
                If MaxExt > 0 And Not Passed(ObtExt, PassExt) Then Failed = True
                If MaxInt > 0 And Not Passed(ObtInt, PassInt) Then Failed = True
                Lines.Add(New String() {"  " & Trim(Papers.GetString(1)), MaxExt, PassExt, MarksText(ObtExt), MaxInt, PassInt, MarksText(ObtInt), MaxExt + MaxInt, Marks(ObtExt) + Marks(ObtInt)})
                TotMaxExt += MaxExt
                TotMaxInt += MaxInt
                TotObtExt += Marks(ObtExt)
                TotObtInt += Marks(ObtInt)
            End While
        End While
        Con.Close()
        Lines.Add(New String() {"Total", TotMaxExt, "", TotObtExt, TotMaxInt, "", TotObtInt, TotMaxExt + TotMaxInt, TotObtExt + TotObtInt})
        Lines.Add(New String() {"Result", "", "", "", "", "", "", "", IIf(Failed, "FAIL", "PASS")})
        Return Lines
    End Function

    Private Function IsAbsentOrNull(ByVal Obtained As Short) As Boolean
        Return Obtained = OBREVEXEnv.G__MARKS_ABS Or Obtained = OBREVEXEnv.G__MARKS_NUL
    End Function

    Private Function Passed(ByVal Obtained As Short, ByVal PassMarks As Integer) As Boolean
        Return Not IsAbsentOrNull(Obtained) And Obtained >= PassMarks
    End Function

    Private Function Marks(ByVal Obtained As Short) As Integer
        Return IIf(IsAbsentOrNull(Obtained), 0, Obtained)
    End Function

    Private Function MarksText(ByVal Obtained As Short) As String
        If Obtained = OBREVEXEnv.G__MARKS_ABS Then Return "ABS"
        If Obtained = OBREVEXEnv.G__MARKS_NUL Then Return "-"
        Return CStr(Obtained)
    End Function

    ''' <summary>The first ticked row from Row on (RowCount when there is none).</summary>
    Private Function NextTicked(ByVal Row As Integer) As Integer
        While Row < Grid.RowCount AndAlso Not Grid.Item(0, Row).Value = True
            Row += 1
        End While
        Return Row
    End Function

    Private Function ReadyToPrint() As Boolean
        If Perm.Print <> "Y" Then
            MsgBox("You are not authorised to print marks sheet.", MsgBoxStyle.Information)
            Return False
        End If
        Grid.EndEdit()
        If NextTicked(0) >= Grid.RowCount Then
            MsgBox("Tick the students whose marks sheets are to be printed.", MsgBoxStyle.Information)
            Return False
        End If
        Return True
    End Function

    Private Sub cmdPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintPreview.Click
        If ReadyToPrint() Then
            Using Preview As New PrintPreviewDialog
                Preview.Document = PD
                Preview.ShowDialog()
            End Using
        End If
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        If ReadyToPrint() AndAlso PrintDialog1.ShowDialog() = DialogResult.OK Then
            PD.Print()
        End If
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub PD_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles PD.BeginPrint
        iRw = NextTicked(0)
    End Sub

    ''' <summary>One ticked student's marks sheet on each page.</summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PD.PrintPage
        If iRw >= Grid.RowCount Then Exit Sub
        Dim RegNo As Long = Grid.Item(1, iRw).Value
        Dim Gr As Graphics = e.Graphics
        Dim Left As Single = e.MarginBounds.Left
        Dim Width As Single = e.MarginBounds.Width
        Dim Y As Single = e.MarginBounds.Top
        Dim Center As New StringFormat With {.Alignment = StringAlignment.Center}
        Dim Right As New StringFormat With {.Alignment = StringAlignment.Far}
        Using TitleFont As New Font("Arial", 14, FontStyle.Bold), BoldFont As New Font("Arial", 9, FontStyle.Bold), NormalFont As New Font("Arial", 9)
            Dim LineHeight As Single = NormalFont.GetHeight(Gr) + 4
            Gr.DrawString(Trim(OBREVEXEnv.G__COMPANYNAME & ""), TitleFont, Brushes.Black, New RectangleF(Left, Y, Width, TitleFont.GetHeight(Gr)), Center)
            Y += TitleFont.GetHeight(Gr) + 2
            For Each AddressLine As String In {OBREVEXEnv.G__COMPANYADDRESSLINE1 & "", OBREVEXEnv.G__COMPANYADDRESSLINE2 & ""}
                Gr.DrawString(Trim(AddressLine), NormalFont, Brushes.Black, New RectangleF(Left, Y, Width, LineHeight), Center)
                Y += LineHeight
            Next
            Y += LineHeight / 2
            Gr.DrawString("MARKS SHEET", TitleFont, Brushes.Black, New RectangleF(Left, Y, Width, TitleFont.GetHeight(Gr)), Center)
            Y += TitleFont.GetHeight(Gr) + LineHeight / 2

            Dim PartText As String = Trim(cmbPart.Text) & IIf(SemesterNo > 0, "  Semester " & SemesterNo, "")
            Dim Details(,) As String = {{"Session : " & lblSessionDesc.Text, "Date : " & Format(OBREVEXEnv.G__CUR_DATE, "dd-MMM-yyyy")},
                                        {"Course : " & txtCourseDescription.Text, "Part : " & PartText},
                                        {"Name : " & UCase(Grid.Item(3, iRw).Value), "Roll Number : " & Grid.Item(2, iRw).Value},
                                        {"Mother's Name : " & UCase(Grid.Item(4, iRw).Value), "Registration No. : " & RegNo}}
            For i As Integer = 0 To Details.GetUpperBound(0)
                Gr.DrawString(Details(i, 0), NormalFont, Brushes.Black, New RectangleF(Left, Y, Width * 0.6!, LineHeight))
                Gr.DrawString(Details(i, 1), NormalFont, Brushes.Black, New RectangleF(Left + Width * 0.6!, Y, Width * 0.4!, LineHeight))
                Y += LineHeight
            Next
            Y += LineHeight / 2

            ' The paper name takes a third of the width; the eight marks columns share the rest.
            Dim ColX(9) As Single
            ColX(0) = Left
            ColX(1) = Left + Width / 3
            For c As Integer = 2 To 9
                ColX(c) = ColX(1) + (c - 1) * (Width - Width / 3) / 8
            Next
            Dim Heads() As String = {"Paper", "Max." & vbCrLf & "(Ext.)", "Pass" & vbCrLf & "(Ext.)", "Obt." & vbCrLf & "(Ext.)", "Max." & vbCrLf & "(Int.)", "Pass" & vbCrLf & "(Int.)", "Obt." & vbCrLf & "(Int.)", "Max." & vbCrLf & "Total", "Obt." & vbCrLf & "Total"}
            Gr.DrawLine(Pens.Black, Left, Y, Left + Width, Y)
            DrawLine(Gr, Heads, BoldFont, ColX, Y, LineHeight * 2, Right)
            Y += LineHeight * 2
            Gr.DrawLine(Pens.Black, Left, Y, Left + Width, Y)
            For Each Line As String() In MarksSheet(RegNo)
                If Line(0) = "Total" Then Gr.DrawLine(Pens.Black, Left, Y, Left + Width, Y)
                DrawLine(Gr, Line, IIf(Line(1) = "" Or Line(0) = "Total", BoldFont, NormalFont), ColX, Y, LineHeight, Right)
                Y += LineHeight
            Next
            Gr.DrawLine(Pens.Black, Left, Y, Left + Width, Y)
        End Using

        iRw = NextTicked(iRw + 1)
        e.HasMorePages = iRw < Grid.RowCount
    End Sub

    Private Sub DrawLine(ByVal Gr As Graphics, ByVal Cells() As String, ByVal LineFont As Font, ByVal ColX() As Single, ByVal Y As Single, ByVal Height As Single, ByVal Right As StringFormat)
        Gr.DrawString(Cells(0), LineFont, Brushes.Black, New RectangleF(ColX(0), Y, ColX(1) - ColX(0), Height))
        For c As Integer = 1 To 8
            Gr.DrawString(Cells(c), LineFont, Brushes.Black, New RectangleF(ColX(c), Y, ColX(c + 1) - ColX(c) - 4, Height), Right)
        Next
    End Sub
End Class
