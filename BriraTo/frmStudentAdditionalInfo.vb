' Edits the extra record for one student, identified by lngRegistrationNumber: parent details plus
' a list of earlier examinations. On load the form fills its combo boxes with distinct values
' already stored. It then checks whether P_DSSInfoOfStudent already has a row for that number, and
' if so switches to modify mode and loads the row through PrintData. Examination rows are built up
' in Grid with cmdAdd and Grid_DblClick. SaveData writes everything in one transaction: it deletes
' the student's rows from both tables and, unless deleting, inserts the form's contents again.
' byteOperation carries the mode between these steps.
Option Explicit On
Imports System.Data.OleDb

Public Class frmStudentAdditionalInfo

    ''' <summary>
    ''' The Load handler reads this number, so the caller must assign it before the form is shown.
    ''' Every query, delete and insert in the form is keyed on it.
    ''' </summary>
    Public lngRegistrationNumber As Long
    ''' <summary>
    ''' Holds GC__ADDNEW, GC__MODIFY or GC__DELETE. Load picks one of the first two, Ctrl+D switches
    ''' to delete, and SaveData both reads the mode and can reset it.
    ''' </summary>
    Dim byteOperation As Byte
    Dim CourseCode As String
    ''' <summary>
    ''' Uses one connection for every lookup and closes it at the end.
    ''' </summary>
    Private Sub frmStudentAdditionalInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ConnObj As Object = New OleDbConnection
        ConnObj.ConnectionString = ConString
        ConnObj.Open()
        Dim CmdObj As OleDbCommand
        Dim ReadObj As OleDbDataReader
        MdiParent = MDIParent1
        ' SetGrid runs before any data arrives, so the grid has its column widths and one blank
        ' row even for a new record.
        SetGrid()
        ' Each of these distinct-value queries fills one combo box with entries already saved for
        ' other students. The user can then pick an earlier value instead of retyping it.
        CmdObj = New OleDbCommand("Select Distinct P_Occupation From P_DSSInfoOfStudent", ConnObj)
        ReadObj = CmdObj.ExecuteReader()
        Do While ReadObj.Read()

            cmbOccupation.Items.Add((Trim(ReadObj.GetString(0))))

        Loop
        CmdObj = Nothing
        CmdObj = New OleDbCommand("Select Distinct P_Designation From P_DSSInfoOfStudent", ConnObj)
        ReadObj = CmdObj.ExecuteReader()
        Do While ReadObj.Read()

            cmbDesignation.Items.Add((Trim(ReadObj.GetString(0))))

        Loop
        CmdObj = Nothing
        CmdObj = New OleDbCommand("Select Distinct MediaToLearn From P_DSSInfoOfStudent", ConnObj)
        ReadObj = CmdObj.ExecuteReader()
        Do While ReadObj.Read()

            cmbMedia.Items.Add((Trim(ReadObj.GetString(0))))

        Loop
        CmdObj = Nothing
        CmdObj = New OleDbCommand("Select Distinct PreviousSchool From P_DSSInfoOfStudent", ConnObj)
        ReadObj = CmdObj.ExecuteReader()
        Do While ReadObj.Read()

            cmbPreSchool.Items.Add((Trim(ReadObj.GetString(0))))

        Loop
        CmdObj = Nothing
        CmdObj = New OleDbCommand("Select Distinct P_Location From P_DSSInfoOfStudent", ConnObj)
        ReadObj = CmdObj.ExecuteReader()
        Do While ReadObj.Read()

            cmbLocation.Items.Add((Trim(ReadObj.GetString(0))))

        Loop
        CmdObj = Nothing
        CmdObj = New OleDbCommand("Select Distinct P_City From P_DSSInfoOfStudent", ConnObj)
        ReadObj = CmdObj.ExecuteReader()
        Do While ReadObj.Read()

            cmbCity.Items.Add((Trim(ReadObj.GetString(0))))

        Loop
        CmdObj = Nothing
        CmdObj = New OleDbCommand("Select Distinct P_State From P_DSSInfoOfStudent", ConnObj)
        ReadObj = CmdObj.ExecuteReader()
        Do While ReadObj.Read()

            cmbState.Items.Add((Trim(ReadObj.GetString(0))))

        Loop
        CmdObj = Nothing
        ' The Examination, Board and Subject lists come from the academic table rather than the
        ' per-student table.
        CmdObj = New OleDbCommand("Select Distinct Examination From P_AcademicBackground", ConnObj)
        ReadObj = CmdObj.ExecuteReader()
        Do While ReadObj.Read()

            cmbExamination.Items.Add((Trim(ReadObj.GetString(0))))

        Loop
        CmdObj = Nothing
        CmdObj = New OleDbCommand("Select Distinct Board From P_AcademicBackground", ConnObj)
        ReadObj = CmdObj.ExecuteReader()
        Do While ReadObj.Read()

            cmbBoard.Items.Add((Trim(ReadObj.GetString(0))))

        Loop
        CmdObj = Nothing
        CmdObj = New OleDbCommand("Select Distinct Subject From P_AcademicBackground", ConnObj)
        ReadObj = CmdObj.ExecuteReader()
        Do While ReadObj.Read()

            cmbSub1.Items.Add((Trim(ReadObj.GetString(0))))

        Loop
        CmdObj = Nothing
        txtRegNumber.Text = lngRegistrationNumber
        ' If this name comes back empty, SaveData later refuses to save and reports a wrong
        ' registration number.
        txtStudentName.Text = GetStudentNameToReg(lngRegistrationNumber)
        CmdObj = New OleDbCommand("Select Registration_No From P_DSSInfoOfStudent Where Registration_No=" & lngRegistrationNumber & " ", ConnObj)

        ' ExecuteScalar returns Nothing when no row matches, and this loose comparison treats that
        ' as zero. So any nonzero number without a stored row takes the new-record branch.
        If CmdObj.ExecuteScalar = lngRegistrationNumber Then

            ' The mode is set before PrintData runs because PrintData loads rows only when the
            ' mode is not GC__ADDNEW.
            byteOperation = GC__MODIFY
            txtOperation.Text = "MODIFY"
            PrintData(lngRegistrationNumber)

        Else

            byteOperation = GC__ADDNEW
            txtOperation.Text = "NEW"

        End If

        ConnObj.Close()

    End Sub

    ''' <summary>
    ''' Escape closes the form through ExitPoint, and Enter moves focus as Tab would. Keys.Escape is
    ''' 27 and Keys.Enter is 13, the same as the ASCII codes of those characters, so they can be
    ''' compared with Asc(e.KeyChar).
    ''' </summary>
    Private Sub frmStudentAdditionalInfo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim Ascii As Short
        Ascii = Asc(e.KeyChar)
        Select Case Ascii
            Case Keys.Escape '       ESCAPE
                ExitPoint()
            Case Keys.Enter '        Enter Key
                SendKeys.Send("{TAB}")
        End Select
        e.KeyChar = Chr(Ascii)
        If Ascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmStudentAdditionalInfo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short ' Alfanumric the key was pressed
        Dim Shift As Short ' if CTRL,SHIFT,or ALT key is pressed
        KeyCode = CType(e.KeyCode, Short)
        ' Dividing KeyData by &H10000 leaves only the modifier bits: Shift is 1, Control 2 and Alt
        ' 4. Ctrl+S gives &H20053 \ &H10000 = 2 and matches below, while Ctrl+Shift+S gives 3 and
        ' is ignored.
        Shift = CType((e.KeyData \ &H10000), Short)
        ' Asc("S") is 83, the same value as Keys.S, so a key code can be compared with a character
        ' code.
        If (KeyCode = Asc("S") And Shift = 2) Then
            SaveData()
            Return
        End If
        ' Ctrl+D is ignored while adding, since nothing is stored yet. If the user then declines
        ' the prompt, SaveData sets the mode back to GC__MODIFY.
        If (KeyCode = Asc("D") And Shift = 2 And byteOperation <> GC__ADDNEW) Then '     CONTROL+D
            byteOperation = GC__DELETE
            SaveData()
            Return
        End If
    End Sub

    ''' <summary>
    ''' Each digit filter passes the box text and the key to GetDigit. If Ascii is 0 afterwards, the
    ''' key is marked handled and never reaches the box.
    ''' </summary>
    Private Sub txtPIN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPIN.KeyPress
        Dim Ascii As Short
        Ascii = Asc(e.KeyChar)
        GetDigit(txtPIN.Text, Ascii, Mode.Unsignedint)
        e.KeyChar = Chr(Ascii)
        If Ascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtAnnuIncome_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAnnuIncome.KeyPress
        Dim Ascii As Short
        Ascii = Asc(e.KeyChar)
        GetDigit(txtAnnuIncome.Text, Ascii, Mode.Unsignedint)
        e.KeyChar = Chr(Ascii)
        If Ascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtSrNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSrNo.KeyPress
        Dim Ascii As Short
        Ascii = Asc(e.KeyChar)
        GetDigit(txtSrNo.Text, Ascii, Mode.Unsignedint)
        e.KeyChar = Chr(Ascii)
        If Ascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYear.KeyPress
        Dim Ascii As Short
        Ascii = Asc(e.KeyChar)
        GetDigit(txtYear.Text, Ascii, Mode.Unsignedint)
        e.KeyChar = Chr(Ascii)
        If Ascii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Marks is the only box filtered with Mode.UnsignedFloat; the other number boxes use
    ''' Mode.Unsignedint.
    ''' </summary>
    Private Sub txtMarks_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMarks.KeyPress
        Dim Ascii As Short
        Ascii = Asc(e.KeyChar)
        GetDigit(txtMarks.Text, Ascii, Mode.UnsignedFloat)
        e.KeyChar = Chr(Ascii)
        If Ascii = 0 Then
            e.Handled = True
        End If
    End Sub


#Region "ExitPoint"
    ''' <summary>
    ''' Both Escape and the Exit button end here, and the form closes without saving.
    ''' </summary>
    Private Sub ExitPoint()
        txtRegNumber.Text = ""
        Me.Close()
    End Sub

#End Region


#Region "Control cmdSame"
    ''' <summary>
    ''' Copies the address and phone numbers stored in P_Student for this student into the matching
    ''' parent boxes. The source columns have no P_ prefix, unlike the columns SaveData writes. If
    ''' no row exists, the boxes keep their contents.
    ''' </summary>
    Private Sub cmdSame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSame.Click
        Dim CmdObj As OleDbCommand
        Dim ReadObj As OleDbDataReader
        Dim ConnObj As Object = New OleDbConnection
        ConnObj.ConnectionString = ConString
        ConnObj.Open()
        CmdObj = New OleDbCommand("Select Address,Location,City,State,PIN,Contact_No1,Contact_No2 From P_Student Where Registration_no=" & lngRegistrationNumber & " ", ConnObj)
        ReadObj = CmdObj.ExecuteReader()
        If ReadObj.Read() Then
            txtAddress.Text = (Trim(ReadObj.GetString(0)))
            cmbLocation.Text = (Trim(ReadObj.GetString(1)))
            cmbCity.Text = (Trim(ReadObj.GetString(2)))
            cmbState.Text = (Trim(ReadObj.GetString(3)))
            txtPIN.Text = (Trim(ReadObj.GetString(4)))
            txtContact1.Text = (Trim(ReadObj.GetString(5)))
            txtContact2.Text = (Trim(ReadObj.GetString(6)))
        End If
        CmdObj = Nothing
        ConnObj.Close()
    End Sub

#End Region


#Region "Control cmdAdd"
    ''' <summary>
    ''' Five fields are required: serial number, examination, year, board and marks. If any of them
    ''' is blank the click does nothing. Subject, roll number and total marks may be empty.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If Trim(txtSrNo.Text) = "" Or Trim(cmbExamination.Text) = "" Or Trim(txtYear.Text) = "" _
        Or Trim(cmbBoard.Text) = "" Or Trim(txtMarks.Text) = "" Then
            Exit Sub
        End If
        If Trim(cmbExamination.Text) <> "" Then
            ' And binds tighter than Or. So a new row is appended when the current row holds a
            ' different examination, or when the subject is blank; otherwise the current row is
            ' overwritten. Example: with row 0 holding Ssc, entering Ssc with subject Maths
            ' rewrites row 0, while entering Hsc appends row 1.
            If Grid.Rows = 0 Then
                Grid.Rows = 1
                Grid.Row = 0
            ElseIf (Trim(Grid.get_TextMatrix(Grid.Row, 3)) <> "") And _
            (Trim(Grid.get_TextMatrix(Grid.Row, 3)) <> Trim(cmbExamination.Text)) Or Trim(cmbSub1.Text) = "" Then
                Grid.Rows = Grid.Rows + 1
                Grid.Row = Grid.Rows - 1
            End If
        End If
        ' Columns 2 to 9 hold, in order: serial number, examination, year, board, subject, roll
        ' number, total marks and obtained marks. PrintData, Grid_DblClick and SaveData rely on
        ' these same positions.
        Grid.Col = 2
        Grid.Text = Trim(txtSrNo.Text)
        Grid.Col = 3
        Grid.Text = Trim(cmbExamination.Text)
        Grid.Col = 4
        Grid.Text = Trim(txtYear.Text)
        Grid.Col = 5
        Grid.Text = Trim(cmbBoard.Text)
        Grid.Col = 6
        Grid.Text = Trim(cmbSub1.Text)
        Grid.Col = 7
        Grid.Text = Trim(txtRoll.Text)
        Grid.Col = 8
        Grid.Text = Trim(txtTotMarks.Text)
        Grid.Col = 9
        Grid.Text = Trim(txtMarks.Text)
        ' The board box is left filled, so several examinations from one board can be entered one
        ' after another.
        txtSrNo.Text = "" : cmbExamination.Text = "" : txtYear.Text = "" : cmbSub1.Text = "" : txtRoll.Text = "" : txtTotMarks.Text = "" : txtMarks.Text = ""
        txtSrNo.Focus()
        ' Pre-fills the next serial number with the row count, for example 2 once rows 0 and 1
        ' exist.
        txtSrNo.Text = Grid.Rows
    End Sub

#End Region

#Region "Grid Double Click"
    ''' <summary>
    ''' Loads the current row back into the edit boxes. Grid.Row stays on that row, so pressing Add
    ''' with the same examination and a subject overwrites it instead of appending.
    ''' </summary>
    Private Sub Grid_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.DblClick
        txtSrNo.Text = Trim(Grid.get_TextMatrix(Grid.Row, 2))
        cmbExamination.Text = Trim(Grid.get_TextMatrix(Grid.Row, 3))
        txtYear.Text = Trim(Grid.get_TextMatrix(Grid.Row, 4))
        cmbBoard.Text = Trim(Grid.get_TextMatrix(Grid.Row, 5))
        cmbSub1.Text = Trim(Grid.get_TextMatrix(Grid.Row, 6))
        txtRoll.Text = Trim(Grid.get_TextMatrix(Grid.Row, 7))
        txtTotMarks.Text = Trim(Grid.get_TextMatrix(Grid.Row, 8))
        txtMarks.Text = Trim(Grid.get_TextMatrix(Grid.Row, 9))
    End Sub

#End Region

#Region "SaveData"
    ''' <summary>
    ''' Serves Ctrl+S, Ctrl+D and the Save button. Once the write is confirmed, the form closes
    ''' whether the transaction commits or rolls back.
    ''' </summary>
    Private Sub SaveData()
        Dim ConnObj As Object = New OleDbConnection
        ConnObj.ConnectionString = ConString
        ConnObj.Open()
        Dim CmdObj As OleDbCommand
        Dim lngCount As Byte
        ' txtStudentName is filled only from GetStudentNameToReg, so a blank name means the
        ' registration number did not resolve to a student.
        If Trim(txtStudentName.Text) = "" Then
            MsgBox("Wrong Registration Number.", MsgBoxStyle.Critical)
            cmbOccupation.Focus()
            ConnObj.Close()
            Exit Sub
        End If
        ' Only MYQUIT = YES goes on to write. Any other value leaves the database untouched.
        ShowQuit(byteOperation)
        If MYQUIT = YES Then
            ' The transaction lives on the same connection as every command, and each command is
            ' given it before it executes.
            Dim tranobj As OleDbTransaction = ConnObj.BeginTransaction
            Try
                ' Both tables are emptied for this student first. A modify therefore replaces
                ' every stored row, and a delete needs no further step. For a new record these
                ' deletes simply match nothing.
                CmdObj = New OleDbCommand("Delete From P_DSSInfoOfStudent Where Registration_No=" & lngRegistrationNumber & " ", ConnObj)
                CmdObj.Transaction = tranobj
                CmdObj.ExecuteNonQuery()
                CmdObj = New OleDbCommand("Delete From P_AcademicBackground Where Registration_No=" & lngRegistrationNumber & " ", ConnObj)
                CmdObj.Transaction = tranobj
                CmdObj.ExecuteNonQuery()
                If byteOperation = GC__ADDNEW Or byteOperation = GC__MODIFY Then
                    ' OleDb binds the ? placeholders by position, not by parameter name, so the
                    ' Parameters.Add calls must stay in the column order listed here.
                    CmdObj = New OleDbCommand("Insert Into P_DSSInfoOfStudent (Registration_No,P_Occupation,P_Designation,P_Address,P_Location" & _
                        ",P_City,P_State,PIN,P_ContactNo1,P_ContactNo2,MediaToLearn,PreviousSchool,AnnualIncome) Values(?,?,?,?,?,?,?,?,?,?,?,?,?)", ConnObj)
                    CmdObj.Parameters.Add(New OleDbParameter("@Registration_No", lngRegistrationNumber))
                    CmdObj.Parameters.Add(New OleDbParameter("@P_Occupation", Trim(cmbOccupation.Text)))
                    CmdObj.Parameters.Add(New OleDbParameter("@P_Designation", Trim(cmbDesignation.Text)))
                    CmdObj.Parameters.Add(New OleDbParameter("@P_Address", Trim(txtAddress.Text)))
                    CmdObj.Parameters.Add(New OleDbParameter("@P_Location", Trim(cmbLocation.Text)))
                    CmdObj.Parameters.Add(New OleDbParameter("@P_City", cmbCity.Text))
                    CmdObj.Parameters.Add(New OleDbParameter("@P_State", Trim(cmbState.Text)))
                    CmdObj.Parameters.Add(New OleDbParameter("@PIN", Trim(txtPIN.Text)))
                    CmdObj.Parameters.Add(New OleDbParameter("@P_ContactNo1", Trim(txtContact1.Text)))
                    CmdObj.Parameters.Add(New OleDbParameter("@P_ContactNo2", Trim(txtContact2.Text)))
                    CmdObj.Parameters.Add(New OleDbParameter("@MediaToLearn", Trim(cmbMedia.Text)))
                    CmdObj.Parameters.Add(New OleDbParameter("@PreviousSchool", Trim(cmbPreSchool.Text)))
                    ' A blank income is stored as 0; otherwise the box text goes in as typed.
                    CmdObj.Parameters.Add(New OleDbParameter("@AnnualIncome", IIf(Trim(txtAnnuIncome.Text) = "", 0, txtAnnuIncome.Text)))
                    CmdObj.Transaction = tranobj
                    CmdObj.ExecuteNonQuery()
                    ' Rows with a blank examination column are skipped, such as the empty row
                    ' SetGrid creates, or a row left blank when cmdAdd appended past it.
                    For lngCount = 0 To Grid.Rows - 1
                        If Trim(Grid.get_TextMatrix(lngCount, 3)) <> "" Then
                            CmdObj = New OleDbCommand("Insert Into P_AcademicBackground (Registration_No,SrNo,Examination,InYear,Board" & _
                    ",Subject,RollNumber,TotMarks,ObtMarks ) Values(?,?,?,?,?,?,?,?,?)", ConnObj)
                            CmdObj.Parameters.Add(New OleDbParameter("@Registration_No", lngRegistrationNumber))
                            CmdObj.Parameters.Add(New OleDbParameter("@SrNo", Grid.get_TextMatrix(lngCount, 2)))
                            CmdObj.Parameters.Add(New OleDbParameter("@Examination", Trim(Grid.get_TextMatrix(lngCount, 3))))
                            CmdObj.Parameters.Add(New OleDbParameter("@InYear", Grid.get_TextMatrix(lngCount, 4)))
                            CmdObj.Parameters.Add(New OleDbParameter("@Board", Trim(Grid.get_TextMatrix(lngCount, 5))))
                            CmdObj.Parameters.Add(New OleDbParameter("@Subject", Trim(Grid.get_TextMatrix(lngCount, 6))))
                            CmdObj.Parameters.Add(New OleDbParameter("@RollNumber", Trim(Grid.get_TextMatrix(lngCount, 7))))
                            CmdObj.Parameters.Add(New OleDbParameter("@TotMarks", Grid.get_TextMatrix(lngCount, 8)))
                            CmdObj.Parameters.Add(New OleDbParameter("@ObtMarks", Grid.get_TextMatrix(lngCount, 9)))
                            CmdObj.Transaction = tranobj
                            CmdObj.ExecuteNonQuery()
                        End If
                    Next
                End If
                ' Nothing is committed until both deletes and every insert have run without an
                ' exception.
                tranobj.Commit()
                ConnObj.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                tranobj.Rollback()
                ConnObj.Close()
            End Try
            Me.Close()
        Else
            ' Declining a delete sets the mode back to modify, so a later save does not delete.
            If byteOperation = GC__DELETE Then
                byteOperation = GC__MODIFY
            End If
        End If
    End Sub

#End Region


#Region "Printing DATA FROM DB"

    ''' <summary>
    ''' Fills the parent fields and the grid from the stored rows for the given number. The typed
    ''' Get calls expect 64-bit columns for the number and income, a byte for SrNo, and 16-bit
    ''' integers for year and marks; otherwise the reader throws.
    ''' </summary>
    Private Sub PrintData(ByVal lngRegistrationNo As Long)
        Dim CmdObj As OleDbCommand
        Dim bytCount As Byte
        Dim ReadObj As OleDbDataReader
        Dim ConnObj As Object = New OleDbConnection
        ConnObj.ConnectionString = ConString
        ConnObj.Open()
        If byteOperation <> GC__ADDNEW Then
            CmdObj = New OleDbCommand("Select Registration_No,P_Occupation,P_Designation,P_Address,P_Location,P_City,P_State,PIN," & _
                 "P_ContactNo1,P_ContactNo2,MediaToLearn,PreviousSchool,AnnualIncome From P_DSSInfoOfStudent Where Registration_no=" & lngRegistrationNo & " ", ConnObj)
            ReadObj = CmdObj.ExecuteReader()
            If ReadObj.Read() Then
                txtRegNumber.Text = (ReadObj.GetInt64(0))
                txtStudentName.Text = GetStudentNameToReg(ReadObj.GetInt64(0))
                cmbOccupation.Text = (ReadObj.GetString(1))
                cmbDesignation.Text = (ReadObj.GetString(2))
                txtAddress.Text = (Trim(ReadObj.GetString(3)))
                cmbLocation.Text = (Trim(ReadObj.GetString(4)))
                cmbCity.Text = (Trim(ReadObj.GetString(5)))
                cmbState.Text = (Trim(ReadObj.GetString(6)))
                txtPIN.Text = (Trim(ReadObj.GetString(7)))
                txtContact1.Text = (Trim(ReadObj.GetString(8)))
                txtContact2.Text = (Trim(ReadObj.GetString(9)))
                cmbMedia.Text = (Trim(ReadObj.GetString(10)))
                cmbPreSchool.Text = (Trim(ReadObj.GetString(11)))
                txtAnnuIncome.Text = FormatNum(ReadObj.GetInt64(12), 0)
            End If
            CmdObj = Nothing
            CmdObj = New OleDbCommand("Select SrNo,Examination,InYear,Board,Subject,RollNumber,TotMarks,ObtMarks From P_AcademicBackground Where Registration_No=" & lngRegistrationNo & " Order By SrNo", ConnObj)
            ReadObj = CmdObj.ExecuteReader()
            ' The grid is emptied to zero rows and grows by one row per stored examination, in
            ' SrNo order. With no stored examinations it stays at zero rows, and cmdAdd then
            ' creates the first row itself.
            Grid.Rows = 0
            bytCount = 0
            Do While ReadObj.Read()
                Grid.Rows = Grid.Rows + 1
                Grid.Col = 2
                Grid.Row = bytCount
                Grid.Text = (ReadObj.GetByte(0))
                Grid.Col = 3
                Grid.Row = bytCount
                Grid.Text = (ReadObj.GetString(1))
                Grid.Col = 4
                Grid.Row = bytCount
                Grid.Text = (ReadObj.GetInt16(2))
                Grid.Col = 5
                Grid.Row = bytCount
                Grid.Text = (ReadObj.GetString(3))
                Grid.Col = 6
                Grid.Row = bytCount
                Grid.Text = (ReadObj.GetString(4))
                Grid.Col = 7
                Grid.Row = bytCount
                Grid.Text = (ReadObj.GetString(5))
                Grid.Col = 8
                Grid.Row = bytCount
                Grid.Text = (ReadObj.GetInt16(6))
                Grid.Col = 9
                Grid.Row = bytCount
                Grid.Text = (ReadObj.GetInt16(7))
                bytCount = bytCount + 1
            Loop
            CmdObj = Nothing
        End If
        ' Suggests the next serial number, for example 4 after three rows were loaded.
        txtSrNo.Text = Grid.Rows + 1
        ConnObj.Close()
    End Sub

#End Region

#Region "Grid Setting"
    ''' <summary>
    ''' Columns 0 and 1 get zero width and are never filled; data starts at column 2. One row is
    ''' left so that cmdAdd has a row to fill.
    ''' </summary>
    Private Sub SetGrid()
        Grid.Clear()
        Grid.Rows = 1
        Grid.set_ColWidth(0, 0)
        Grid.set_ColWidth(1, 0)
        Grid.set_ColWidth(2, 420)
        Grid.set_ColWidth(3, 2450)
        Grid.set_ColWidth(4, 740)
        Grid.set_ColWidth(5, 2700)
        Grid.set_ColWidth(6, 3300)
        Grid.set_ColWidth(7, 1600)
        Grid.set_ColWidth(8, 1000)
        Grid.set_ColWidth(9, 1000)
    End Sub
#End Region

#Region "Control cmdSave"
    ''' <summary>
    ''' Takes the same path as Ctrl+S.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

#End Region



#Region "Control cmdExit"
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()

    End Sub

#End Region

#Region "cmbOccupation"
    ''' <summary>
    ''' On leaving each of these boxes, its text is replaced with the result of ProperText. So the
    ''' saved values, which Load later offers in the lists, have all passed through it.
    ''' </summary>
    Private Sub cmbOccupation_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    cmbOccupation.LostFocus
        cmbOccupation.Text = ProperText(cmbOccupation.Text)
    End Sub
#End Region

#Region "cmbDesignation"
    Private Sub cmbDesignation_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    cmbDesignation.LostFocus
        cmbDesignation.Text = ProperText(cmbDesignation.Text)
    End Sub
#End Region

#Region "cmbLocation"
    Private Sub cmbLocation_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    cmbLocation.LostFocus
        cmbLocation.Text = ProperText(cmbLocation.Text)
    End Sub
#End Region

#Region "cmbCity"
    Private Sub cmbCity_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    cmbCity.LostFocus
        cmbCity.Text = ProperText(cmbCity.Text)
    End Sub
#End Region

#Region "cmbState"
    Private Sub cmbState_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    cmbState.LostFocus
        cmbState.Text = ProperText(cmbState.Text)
    End Sub
#End Region

#Region "cmbMedia"
    Private Sub cmbMedia_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    cmbMedia.LostFocus
        cmbMedia.Text = ProperText(cmbMedia.Text)
    End Sub
#End Region

#Region "cmbPreSchool"
    Private Sub cmbPreSchool_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    cmbPreSchool.LostFocus
        cmbPreSchool.Text = ProperText(cmbPreSchool.Text)
    End Sub
#End Region

End Class
