' Lets a user pick a session and one of its nominal roll references, list the students on that
' roll in an editable grid, type roll numbers into the last column and save them. Choosing a
' session fills the reference list. Show List then reads the roll's title row into the form's
' fields and fills the grid. A floating text box sits over the current grid cell and copies every
' edit back into it. Saving replaces each student's roll number row inside one transaction, using
' the PartSeqNo that FillGrid loaded, so a list must be shown before saving.
Imports System.Data.Oledb
Public Class frmRollNumberFeedingOnNominalRoll

    ''' <summary>
    ''' Permission flags for this form: Display gates showing the list and AddNew gates saving.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(911)
    ''' <summary>
    ''' Set to GC__ADDNEW before each SaveData call; the save loop writes rows only in that mode.
    ''' </summary>
    Public ByteOperation As Byte
    Private SessionCode As Byte
    Private strCourseCode As String
    Private strPart As String
    ''' <summary>
    ''' Loaded by FillGrid from the title row; it is part of the key for both the roll number lookup
    ''' and the delete and insert in SaveData.
    ''' </summary>
    Private PartSeqNo As Byte
    Private NoOfCP As Byte
    Private NoOfOP As Byte
    Private NominalType As String

    ''' <summary>
    ''' Fills the session list from P_Session and preselects the current global session and its
    ''' description.
    ''' </summary>
    Private Sub frmRollNumberFeedingOnNominalRoll_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Cnn = New OleDb.OleDbConnection
        Dim Cmd As OleDb.OleDbCommand
        Dim RdrCourse As OleDb.OleDbDataReader
        Cnn.ConnectionString = ConString
        Cnn.Open()
        Me.MdiParent = MDIParent1
        Cmd = New OleDb.OleDbCommand("Select SessionCode From P_Session", Cnn)
        RdrCourse = Cmd.ExecuteReader
        While RdrCourse.Read
            Me.cmbSessionCode.Items.Add(Trim(RdrCourse.GetByte(0)))
        End While
        Cmd = Nothing : RdrCourse = Nothing
        cmbSessionCode.Text = Trim(G__CUR_SESSIONCODE)
        lblSessionDesc.Text = G__CUR_SESSIONDESC
        SessionCode = G__CUR_SESSIONCODE
        Cnn.Close()
    End Sub

    Private Sub frmRollNumberFeedingOnNominalRoll_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        Select Case KeyAscii
            Case Keys.Escape : ExitPoint()
            ' Enter acts as Tab everywhere except in the grid editor, whose own KeyDown handler
            ' uses Enter to move down a row.
            Case Keys.Enter : If Not TxtTemp.Focused Then SendKeys.Send("{TAB}")
        End Select
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub frmRollNumberFeedingOnNominalRoll_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)
        ' Integer division by &H10000 leaves only the modifier bits, so Control alone gives 2;
        ' Control+S (&H20053) gives 2 and saves, while Control+Shift+S gives 3 and does not.
        Dim Shift As Short = CShort(e.KeyData \ &H10000)
        If KeyCode = Keys.S And Shift = 2 Then ByteOperation = GC__ADDNEW : SaveData()
    End Sub

    Private Sub cmbSessionCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSessionCode.SelectedValueChanged
        Dim Cnn = New OleDb.OleDbConnection
        Dim Cmd As OleDb.OleDbCommand
        Dim RdrDesc As OleDb.OleDbDataReader
        Cnn.ConnectionString = ConString
        Cnn.Open()
        lblSessionDesc.Text = GetSessionDesciption(cmbSessionCode.Text)
        ' CByte throws if the text is not a whole number from 0 to 255.
        SessionCode = CByte(cmbSessionCode.Text)
        ' References are listed in descending RefNo order, and the list is cleared first so that
        ' references from an earlier session do not remain.
        Cmd = New OleDb.OleDbCommand("Select RefNo From P_NominalRollTitle Where SessionCode=" & SessionCode & " Order By RefNo Desc", Cnn)
        RdrDesc = Cmd.ExecuteReader
        cmbReferenceID.Items.Clear()
        While RdrDesc.Read
            cmbReferenceID.Items.Add(Trim(RdrDesc.GetString(0)))
        End While
        Cmd = Nothing : RdrDesc = Nothing
        Cnn.Close()
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmdShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowList.Click
        If Perm.Display <> "Y" Then MsgBox("You are not authorised to display roll number of students.", MsgBoxStyle.Information) : Exit Sub
        FillGrid()
    End Sub

    Private Sub FillGrid()
        Dim Cnn = New OleDb.OleDbConnection
        Dim Count As Integer
        Dim Cmd As OleDb.OleDbCommand
        Dim RdrNT As OleDb.OleDbDataReader
        Cnn.ConnectionString = ConString
        Cnn.open()
        Cmd = New OleDb.OleDbCommand("Select SessionCode,CourseCode,Part_Seq_No,NoOfPapers,NoOfOptionalPapers,NominalRollType From P_NominalRollTitle Where RefNo=?", Cnn)
        Cmd.Parameters.Add(New OleDb.OleDbParameter("@RefNo", Trim(cmbReferenceID.Text)))
        RdrNT = Cmd.ExecuteReader
        ' An unknown reference leaves the grid and all fields unchanged. Otherwise the roll's own
        ' session, course, part and paper counts replace the form's values.
        If Not RdrNT.Read Then RdrNT.Close() : Cnn.Close() : Exit Sub Else strCourseCode = Trim(RdrNT.GetString(1)) : strPart = Trim(GetPart(RdrNT.GetString(1), RdrNT.GetByte(2))) : NoOfCP = RdrNT.GetByte(3) : NoOfOP = RdrNT.GetByte(4) : SessionCode = RdrNT.GetByte(0) : PartSeqNo = RdrNT.GetByte(2) : NominalType = RdrNT.GetString(5)
        Cmd = Nothing : RdrNT = Nothing
        Grid.Clear()
        TxtTemp.Text = ""
        Grid.Rows = 6
        Grid.Cols = 6
        ' Rows 0 to 3 have zero height and column 0 has zero width, so row 4 is the visible header
        ' and student data starts at row 5.
        Grid.RowHeight(0) = 0 : Grid.RowHeight(1) = 0 : Grid.RowHeight(2) = 0 : Grid.RowHeight(3) = 0
        Grid.ColWidth(0) = 0 : Grid.ColWidth(1) = 2000 : Grid.ColWidth(2) = 1500 : Grid.ColWidth(3) = 2500 : Grid.ColWidth(4) = 2500 : Grid.ColWidth(5) = 2000
        Grid.TextMatrix(4, 1) = "Enrollment Number" : Grid.TextMatrix(4, 2) = "Reg. Number" : Grid.TextMatrix(4, 3) = "Student's Name" : Grid.TextMatrix(4, 4) = "Father's Name" : Grid.TextMatrix(4, 5) = "Roll Number"
        Cmd = New OleDb.OleDbCommand("Select Enrollment_No,RegNo,StudentName,FatherName,MotherName From P_Student,P_NominalRollDetails Where Registration_No=RegNo And RefNo=? Order By SrNo", Cnn)
        Cmd.Parameters.Add(New OleDb.OleDbParameter("@RefNo", Trim(cmbReferenceID.Text)))
        ' Count is the next grid row to fill, starting at the first data row.
        RdrNT = Cmd.ExecuteReader : Count = 5
        While RdrNT.Read
            ' Each student adds one row, so the grid always has a blank row at the end. The roll
            ' number is looked up with semester 0, the same semester SaveData writes.
            Grid.TextMatrix(Count, 1) = RdrNT.GetString(0) : Grid.TextMatrix(Count, 2) = RdrNT.GetInt64(1) : Grid.TextMatrix(Count, 3) = RdrNT.GetString(2) : Grid.TextMatrix(Count, 4) = RdrNT.GetString(3) : Grid.TextMatrix(Count, 5) = Trim(getRollNoOfStudent(RdrNT.GetInt64(1), PartSeqNo, 0)) : Grid.Rows = Grid.Rows + 1 : Count = Count + 1
        End While
        Cmd = Nothing : RdrNT = Nothing
        ' Count still at 5 means no students were found, so the editor is hidden.
        If Count = 5 Then TxtTemp.Visible = False Else TxtTemp.Visible = True
        ' Removes the trailing blank row; for example, three students leave Rows at 9, which drops
        ' to 8.
        If Grid.Rows > Grid.FixedRows + 1 Then Grid.Rows = Grid.Rows - 1
        ' Moving first to a different cell and then to the first data cell makes the current cell
        ' change, so EnterCell places the editor over that cell.
        Grid.row = Grid.FixedRows - 2 : Grid.col = Grid.FixedCols - 2 : Grid.row = Grid.FixedRows : Grid.col = Grid.FixedCols
        Cnn.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ByteOperation = GC__ADDNEW : SaveData()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub

    Private Sub SaveData()
        ' Only add-new saves are checked against the AddNew permission.
        If Not Perm.AddNew = "Y" And ByteOperation = GC__ADDNEW Then MsgBox("You are not authorised to feed roll number of students.", MsgBoxStyle.Information) : Exit Sub
        Dim Cnn = New OleDb.OleDbConnection, Count As Integer, Cmd As OleDb.OleDbCommand, TRAN As OleDb.OleDbTransaction
        Cnn.ConnectionString = ConString : Cnn.Open()
        ' The grid counts as empty when it has a single data row and that row has no registration
        ' number.
        If Grid.Rows <= Grid.FixedRows + 1 And Trim(Grid.TextMatrix(Grid.FixedRows, 2)) = "" Then
            MsgBox("There are no any students in selected course.", MsgBoxStyle.Critical) : Cnn.Close() : Exit Sub
        End If
        ' Nothing is written unless ShowQuit leaves MYQUIT at YES.
        ShowQuit(ByteOperation)
        If MYQUIT = YES Then
            TRAN = Cnn.BeginTransaction
            Try
                If ByteOperation = GC__ADDNEW Then
                    ' Each row's old roll number for this part and semester 0 is deleted first and
                    ' reinserted only if the cell is non-blank, so clearing a cell removes the
                    ' stored roll number.
                    For Count = Grid.FixedRows To Grid.Rows - 1
                        Cmd = New OleDb.OleDbCommand("Delete From P_RollNumbers Where RegNo=? And PartSeqNo=? And SemesterNo=?", Cnn)
                        Cmd.Parameters.Add(New OleDb.OleDbParameter("@RegNo", Grid.TextMatrix(Count, 2)))
                        Cmd.Parameters.Add(New OleDb.OleDbParameter("@PartSeqNo", PartSeqNo))
                        Cmd.Parameters.Add(New OleDb.OleDbParameter("@SemesterNo", 0))
                        Cmd.Transaction = TRAN : Cmd.ExecuteNonQuery() : Cmd = Nothing
                        If Trim(Grid.TextMatrix(Count, 5)) <> "" Then
                            Cmd = New OleDb.OleDbCommand("Insert Into P_RollNumbers (RegNo,PartSeqNo,SemesterNo,RollNumber) Values(?,?,?,?)", Cnn)
                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@RegNo", Grid.TextMatrix(Count, 2)))
                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@PartSeqNo", PartSeqNo))
                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@SemesterNo", 0))
                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@RollNumber", Trim(Grid.TextMatrix(Count, 5))))
                            Cmd.Transaction = TRAN : Cmd.ExecuteNonQuery() : Cmd = Nothing
                        End If
                    Next
                End If
                ' Nothing is kept unless every row succeeds, because all commands share one
                ' transaction.
                TRAN.Commit()
                Cnn.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
                ' Count still holds the grid row that failed, so the message names that student's
                ' registration number.
                MsgBox("Database Updation Error For Registration No: " & Trim(Grid.TextMatrix(Count, 2)) & ". Transaction Not Saved.", MsgBoxStyle.Critical)
                TRAN.Rollback() : Cnn.Close()
            End Try
        Else
            Cnn.Close()
        End If
    End Sub

    Private Sub MoveUp()
        If Grid.row > Grid.FixedRows Then Grid.row = Grid.row - 1
    End Sub

    Private Sub MoveDown()
        If Grid.row < Grid.Rows - 1 Then
            Grid.row = Grid.row + 1
            ' With carry checked, moving down into a blank roll number cell copies the roll number
            ' above into the editor. TextChanged then writes it into the new cell, replacing the
            ' blank that EnterCell loaded.
            If chkCarry.Checked = True And Grid.row > Grid.FixedRows And Grid.col = 5 And Trim(Grid.TextMatrix(Grid.row, Grid.col)) = "" Then
                TxtTemp.Text = Trim(Grid.TextMatrix(Grid.row - 1, Grid.col))
            End If
        End If
    End Sub

    Private Sub MoveLeft()
        If Grid.col > Grid.FixedCols Then Grid.col = Grid.col - 1
    End Sub

    Private Sub MoveRight()
        If Grid.col < Grid.Cols - 1 Then Grid.col = Grid.col + 1
    End Sub

    Private Sub SetText()
        ' Cell positions are in twips and are divided by 15 to give pixels; a CellTop of 300
        ' places the editor 20 pixels below the grid's top.
        TxtTemp.Top = Grid.Top + (Grid.CellTop / 15)
        TxtTemp.Left = Grid.Left + (Grid.CellLeft / 15)
        TxtTemp.Width = (Grid.CellWidth / 15)
        TxtTemp.Height = Grid.CellHeight / 15 : TxtTemp.BringToFront()
    End Sub

    Private Sub Grid_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid.EnterCell
        SetText() : TxtTemp.TextAlign = HorizontalAlignment.Left : TxtTemp.Text = Grid.TextMatrix(Grid.row, Grid.col)
    End Sub

    Private Sub TxtTemp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTemp.TextChanged
        ' Every keystroke is written back at once, so the grid always holds what SaveData will
        ' save.
        Grid.TextMatrix(Grid.row, Grid.col) = TxtTemp.Text
    End Sub

    Private Sub TxtTemp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTemp.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        Select Case KeyAscii
            ' Escape leaves the handler at once, so the key goes through unchanged.
            Case Keys.Escape : Exit Sub
        End Select
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub TxtTemp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTemp.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)
        Dim Shift As Short = CShort(e.KeyData \ &H10000)
        Select Case KeyCode
            ' Enter and Down both go through MoveDown, so either key can trigger the
            ' carry-forward.
            Case Keys.Enter : MoveDown()
            Case Keys.Left : MoveLeft()
            Case Keys.Up : MoveUp()
            Case Keys.Right : MoveRight()
            Case Keys.Down : MoveDown()
        End Select
    End Sub


End Class
