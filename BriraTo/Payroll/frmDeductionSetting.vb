''' <summary>
''' Edits deduction amounts for one employee under a chosen pay rule, one amount per month and per
''' pay head. The amounts sit in a grid whose twelve month rows start at the configured first month
''' of the year and whose columns are the rule's qualifying pay heads. Load fills the rule list and
''' builds the grid. Typing an employee ID, or paging with PageUp/PageDown, checks that the employee
''' belongs to the rule, shows name, designation and photo, then rebuilds the grid and fills it from
''' stored values. Cells are edited through TxtTemp, a text box laid over the current cell, and each
''' change is written back to the grid and re-totals the bottom row. SaveData replaces the
''' employee's stored rows for the rule in one transaction and then reopens the form in Add mode.
''' </summary>
Public Class frmDeductionSetting
    ''' <summary>
    ''' Each permission check in this form compares one of Perm's flags (Display, AddNew, Modify,
    ''' Delete) against "Y".
    ''' </summary>
    Dim Perm As New PermissionOnCCC(Forms_Related_To_Parameters.frmDeductionSettingParm)

    ''' <summary>
    ''' Ctrl+D switches this to Delete just before saving, and SaveData sets it to Modify if that
    ''' delete is not confirmed.
    ''' </summary>
    Public byteOperation As Byte   '1 -> Add , 2 -> Modify, 3 -> Delete
    ''' <summary>
    ''' Month number shown in the first month row (grid row 3); read from G__STARTMONTHOFYEAR at
    ''' load.
    ''' </summary>
    Dim byteStartMonth As Byte
    ''' <summary>
    ''' True only while Grid_EnterCell copies a cell into TxtTemp, so TxtTemp_TextChanged does not
    ''' write that same text back into the grid.
    ''' </summary>
    Dim WantChange As Boolean

    Private Sub frmDeductionSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim cn As New OleDb.OleDbConnection

        cn.ConnectionString = ConString
        cn.Open()
        MdiParent = MDIParent1
        byteStartMonth = G__STARTMONTHOFYEAR

        Dim cmd1 As New OleDb.OleDbCommand("Select Distinct PayRuleID From PS_PayRule", cn)
        Dim dr1 As OleDb.OleDbDataReader = cmd1.ExecuteReader
        Dim strLastRule As String = ""
        While dr1.Read
            cmbPayRuleID.Items.Add(Trim(dr1.GetString(0)))
            ' Each rule read is remembered, so the last rule returned ends up selected.
            strLastRule = Trim(dr1.GetString(0))
        End While
        If strLastRule <> "" Then cmbPayRuleID.Text = strLastRule
        cmd1 = Nothing

        ' With no rules in the list the combo text is empty, no pay head columns are found, and
        ' SetGrid reports this and closes the form.
        SetGrid()

        ' The error image stands in for a photo until an employee is loaded.
        picMemberPhoto.Image = picMemberPhoto.ErrorImage
        txtEmpID.Focus()

        cn.Close()
    End Sub

    Private Sub frmDeductionSetting_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim intKeyAscii As Short
        intKeyAscii = Asc(e.KeyChar)

        If intKeyAscii = System.Windows.Forms.Keys.Escape Then
            ExitPoint()
        Else
            ' Enter acts as Tab between controls, but not inside TxtTemp, where TxtTemp_KeyDown
            ' uses Enter to move one cell right.
            If intKeyAscii = System.Windows.Forms.Keys.Enter And Me.ActiveControl.Name <> TxtTemp.Name Then
                SendKeys.Send("{TAB}")
            End If
        End If

        e.KeyChar = Chr(intKeyAscii)

        If intKeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmDeductionSetting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim intKeyCode As Short = e.KeyCode
        ' Integer division by &H10000 drops the key code and leaves the modifier bits: Shift gives
        ' 1, Control 2, Alt 4, so 2 means Ctrl alone.
        Dim intShiftKey As Short = e.KeyData \ &H10000
        Dim lngEmpID As Long

        ' Ctrl+S saves, except in Show mode or while the employee ID box has focus.
        If intKeyCode = System.Windows.Forms.Keys.S And intShiftKey = 2 And byteOperation <> Operation.Show And Me.ActiveControl.Name <> txtEmpID.Name Then
            e.SuppressKeyPress = True
            SaveData()
        ElseIf intKeyCode = System.Windows.Forms.Keys.D And intShiftKey = 2 And byteOperation <> Operation.Show And Me.ActiveControl.Name <> txtEmpID.Name Then
            '''''''''''''                              Alternative to Ctrl + Delete

            byteOperation = Operation.Delete
            ' If SaveData's confirmation is declined, it resets the mode to Modify.
            e.SuppressKeyPress = True
            SaveData()
        ElseIf intKeyCode = System.Windows.Forms.Keys.F And intShiftKey = 2 And byteOperation = Operation.Add Then
            ' Ctrl+F (find an employee) works only in Add mode.
            ShowFindAndSetEmpID(txtEmpID)
        ElseIf intKeyCode = System.Windows.Forms.Keys.PageUp Then
            e.SuppressKeyPress = True
            ' A result of 0 means no earlier employee in the rule, so the form is reopened empty
            ' in Add mode.
            lngEmpID = PreMemberNumber()
            If lngEmpID > 0 Then
                PrintDetails(cmbPayRuleID.Text, lngEmpID)
            Else
                Me.Close()
                ShowDeductionSettingForm(Operation.Add)
            End If
        ElseIf intKeyCode = System.Windows.Forms.Keys.PageDown Then
            e.SuppressKeyPress = True
            ' A result of 0 means no later employee in the rule, so the form is reopened empty in
            ' Add mode.
            lngEmpID = NextMemberNumber()
            If lngEmpID > 0 Then
                PrintDetails(cmbPayRuleID.Text, lngEmpID)
            Else
                Me.Close()
                ShowDeductionSettingForm(Operation.Add)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the smallest Emp_ID in the rule above the one typed; a blank box counts as 0. With
    ''' IDs 5, 9 and 12, typing 9 gives 12, and typing 12 gives 0.
    ''' </summary>
    Private Function NextMemberNumber() As Long
        Dim lngEmpID As Long
        If Trim(txtEmpID.Text) = "" Then
            lngEmpID = 0
        Else
            lngEmpID = CLng(txtEmpID.Text)
        End If

        Dim cn As New OleDb.OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()
        Dim cmd As New OleDb.OleDbCommand("Select Min(Emp_ID) From PS_PayRule_Employee Where Emp_ID > " & lngEmpID & " And PayRuleID=?", cn)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@PayRuleID", Trim(cmbPayRuleID.Text)))

        ' Min over no rows returns a database null, whose ToString is "", so that case maps to 0.
        If cmd.ExecuteScalar.ToString = "" Then
            lngEmpID = 0
        Else
            lngEmpID = CLng(cmd.ExecuteScalar)
        End If
        cmd = Nothing
        cn.Close()

        Return lngEmpID
    End Function

    ''' <summary>
    ''' Returns the largest Emp_ID in the rule below the one typed. A blank box uses NewMemberNumber
    ''' (highest + 1), so with IDs 5, 9 and 12 a blank box gives 13 and PageUp lands on 12.
    ''' </summary>
    Private Function PreMemberNumber() As Long
        Dim lngEmpID As Long
        If Trim(txtEmpID.Text) = "" Then
            lngEmpID = NewMemberNumber()
        Else
            lngEmpID = CLng(txtEmpID.Text)
        End If

        Dim cn As New OleDb.OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()
        Dim cmd As New OleDb.OleDbCommand("Select Max(Emp_ID) From PS_PayRule_Employee Where Emp_ID < " & lngEmpID & " And PayRuleID=?", cn)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@PayRuleID", Trim(cmbPayRuleID.Text)))

        If cmd.ExecuteScalar.ToString = "" Then
            lngEmpID = 0
        Else
            lngEmpID = CLng(cmd.ExecuteScalar)
        End If
        cmd = Nothing
        cn.Close()

        Return lngEmpID
    End Function

    ''' <summary>
    ''' Highest Emp_ID in the rule plus one; 1 when the rule has no employees.
    ''' </summary>
    Private Function NewMemberNumber() As Long
        Dim cn As New OleDb.OleDbConnection
        cn.ConnectionString = ConString
        Dim lngEmpID As Long

        cn.Open()
        Dim cmd As New OleDb.OleDbCommand("Select Max(Emp_ID) From PS_PayRule_Employee Where PayRuleID=?", cn)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@PayRuleID", Trim(cmbPayRuleID.Text)))
        If cmd.ExecuteScalar.ToString = "" Then
            lngEmpID = 0
        Else
            lngEmpID = CLng(cmd.ExecuteScalar)
        End If
        lngEmpID += 1
        cmd = Nothing
        cn.Close()
        Return lngEmpID
    End Function

    Private Sub cmbPayRuleID_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPayRuleID.SelectedValueChanged
        ' Rebuilds the columns for the new rule, which also clears any values shown for the
        ' current employee.
        SetGrid()
    End Sub

    Private Sub txtEmpID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEmpID.KeyPress
        Dim intKeyAscii As Short
        intKeyAscii = Asc(e.KeyChar)

        ' GetDigit receives intKeyAscii and may change it; a result of 0 means the key is rejected
        ' (see below).
        Call GetDigit(txtEmpID.Text, intKeyAscii, Mode.Unsignedint)

        e.KeyChar = Chr(intKeyAscii)

        If intKeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtEmpID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpID.LostFocus
        If Trim(txtEmpID.Text) <> "" Then
            ' Loads the details of whatever ID was typed when focus leaves the box.
            PrintDetails(cmbPayRuleID.Text, CLng(txtEmpID.Text))
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    Private Sub cmbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExit.Click
        ExitPoint()
    End Sub


    ''' <summary>
    ''' Grid layout: rows 0 and 1 are hidden, and row 1 holds each column's pay head ID. Row 2 holds
    ''' titles, rows 3 to 14 are months and row 15 holds totals. Columns 0 to 4 are hidden, and
    ''' column 4 holds the month number. Column 5 shows the month name, and columns from 6 on are
    ''' pay heads.
    ''' </summary>
    Private Sub SetGrid()
        Dim cn As New OleDb.OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()

        Grid.Clear()
        Grid.Cols = 6
        Grid.Rows = 16     '1 + 3 + 12

        Grid.RowHeight(0) = 0
        Grid.RowHeight(1) = 0
        Grid.RowHeight(2) = 800
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 0
        Grid.ColWidth(5) = 1500
        Grid.TextMatrix(15, 5) = "Total :-"

        ' Months wrap past 12: a start month of 4 fills rows 3 to 14 with months 4 to 12 and then
        ' 1 to 3.
        Dim byteMonth As Byte = byteStartMonth
        Dim rno As Integer
        For rno = 3 To 14
            Grid.TextMatrix(rno, 4) = byteMonth
            Grid.TextMatrix(rno, 5) = GetMonthName(byteMonth)

            byteMonth += 1
            If byteMonth > 12 Then
                byteMonth = 1
            End If
        Next

        Dim cmd As New OleDb.OleDbCommand("Select Distinct PayHeadID,PH_SeqNo From PS_PayRule_PayHeads Where PayRuleID=? And IsPrintInPayBill='Y' Order By PH_SeqNo", cn)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@PayRuleID", Trim(cmbPayRuleID.Text)))
        Dim dr As OleDb.OleDbDataReader = cmd.ExecuteReader
        Do While dr.Read
            ' A pay head gets a column when it is built in with type "ND_", apart from "GPF
            ' Percent [v1001]", or when its type is "NJ_" whether built in or not. Columns follow
            ' PH_SeqNo order.
            If (IsBuiltInPH(dr.GetString(0)) = True And GetPHType(dr.GetString(0)) = "ND_" And Trim(dr.GetString(0)) <> "GPF Percent [v1001]") Or GetPHType(dr.GetString(0)) = "NJ_" Then
                Grid.Cols = Grid.Cols + 1
                Grid.TextMatrix(1, Grid.Cols - 1) = dr.GetString(0)
                Grid.TextMatrix(2, Grid.Cols - 1) = GetPHTitle(cmbPayRuleID.Text, dr.GetString(0))
                Grid.ColWidth(Grid.Cols - 1) = 1500
            End If
        Loop
        cmd = Nothing

        cn.Close()

        ' Only the six layout columns means the rule has no deduction columns, so the form closes.
        If Grid.Cols <= 6 Then
            MsgBox("No any deduction type column is set in the selected Rule ID.", MsgBoxStyle.Critical)
            ExitPoint()
        End If

        ' Going to row 4 and then 3 forces a real change of row even when row 3 was already
        ' current.
        Grid.Row = 4
        Grid.Row = 3
        Grid.Col = 2

        ' WantChange is False here, so this fires TxtTemp_TextChanged, which blanks the current
        ' cell and recomputes the totals.
        TxtTemp.Text = ""
    End Sub

    ''' <summary>
    ''' Each month row and pay head cell is filled from the stored value for the rule, the pay head
    ''' ID in row 1, the month number in column 4 and the ID in txtEmpID, then formatted to two
    ''' decimals.
    ''' </summary>
    Private Sub SetDataInGrid(ByVal EmployeeID As Long)
        Dim rno, cno As Integer

        For rno = Grid.FixedRows To 14
            For cno = Grid.FixedCols To Grid.Cols - 1
                Grid.TextMatrix(rno, cno) = GetSetedDeductionValue(cmbPayRuleID.Text, Grid.TextMatrix(1, cno), Grid.TextMatrix(rno, 4), txtEmpID.Text)

                Grid.TextMatrix(rno, cno) = FormatNum(DeformatNum(Grid.TextMatrix(rno, cno)), 2)
            Next
        Next

        ' Moving to column 5 and then 6 leaves the first pay head cell of the first month current.
        Grid.Row = 3
        Grid.Col = 5
        Grid.Col = 6
    End Sub

    ''' <summary>
    ''' Needs the Display permission. If the employee is not in the rule, the name, designation and
    ''' photo are cleared and the grid is left alone. Otherwise the grid is rebuilt, filled and
    ''' totalled.
    ''' </summary>
    Private Sub PrintDetails(ByVal PayRuleID As String, ByVal EmployeeID As Long)
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display the details of deduction setting.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim cn As New OleDb.OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()


        Dim cmd As New OleDb.OleDbCommand("Select Emp_ID From PS_PayRule_Employee Where Emp_ID=" & EmployeeID & " And PayRuleID=?", cn)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@PayRuleID", cmbPayRuleID.Text))
        Dim dr As OleDb.OleDbDataReader = cmd.ExecuteReader

        If dr.Read Then
            txtEmpID.Text = EmployeeID
            txtName.Text = GetEmpNameToEmpID(EmployeeID)
            txtDesignation.Text = GetEmpDesignationToEmpID(EmployeeID)
            setPhotoInPictureBox(EmployeeID)
        Else
            MsgBox("Employee does not exist in selected Pay Rule ID.", MsgBoxStyle.Critical)
            txtName.Text = ""
            txtDesignation.Text = ""
            picMemberPhoto.Image = picMemberPhoto.ErrorImage
            txtEmpID.Focus()
            cn.Close()
            Exit Sub
        End If

        ' Rebuilding first removes the values of any employee shown before.
        SetGrid()

        If Grid.Cols > 6 And Trim(txtEmpID.Text) <> "" And Trim(cmbPayRuleID.Text) <> "" Then
            SetDataInGrid(EmployeeID)
            SetTotalAmount()
        End If


        cmd = Nothing
        dr = Nothing
        cn.Close()
    End Sub

    ''' <summary>
    ''' Sets row 15 to zero for every pay head column, then adds each month row (3 to Rows - 2, that
    ''' is 14) into it, treating blank cells as 0. For example, 100 in two months and blanks
    ''' elsewhere gives a total of 200.00.
    ''' </summary>
    Private Sub SetTotalAmount()
        Dim i As Integer
        For i = 6 To Grid.Cols - 1
            Grid.TextMatrix(15, i) = CStr(0)
        Next
        Dim rno, cno As Integer
        Dim No As Double
        For rno = 3 To Grid.Rows - 2
            For cno = Grid.FixedCols To Grid.Cols - 1
                No = DeformatNum(IIf(Trim(Grid.TextMatrix(rno, cno)) = "", 0, Grid.TextMatrix(rno, cno)))
                Grid.TextMatrix(15, cno) = FormatNum(DeformatNum(Grid.TextMatrix(15, cno)) + No, 2)
            Next
        Next
    End Sub

    ''' <summary>
    ''' txtEmpID is emptied first so that txtEmpID_LostFocus, if raised while closing, finds no ID
    ''' and loads nothing.
    ''' </summary>
    Private Sub ExitPoint()
        txtEmpID.Text = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks the permission for the current mode and does nothing in Show mode. It needs an ID and
    ''' a name, and the name is filled only when PrintDetails finds the employee in the rule. After
    ''' confirmation, existing rows are deleted and, for Add or Modify, one row is inserted per
    ''' month and pay head, so 12 months with 3 heads gives 36 rows.
    ''' </summary>
    Private Sub SaveData()
        Dim cmd As OleDb.OleDbCommand

        If Perm.AddNew <> "Y" And byteOperation = Operation.Add Then
            MsgBox("You are not authorised to set the deduction details.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Modify <> "Y" And byteOperation = Operation.Modify Then
            MsgBox("You are not authorised to set the deduction details.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Delete <> "Y" And byteOperation = Operation.Delete Then
            MsgBox("You are not authorised to delete set the deduction details.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If byteOperation = Operation.Show Then
            Exit Sub
        End If

        Dim cn As New OleDb.OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()


        If Trim(txtEmpID.Text) = "" Then
            MsgBox("Employee ID Should Not Be Blank.", MsgBoxStyle.Critical)
            txtEmpID.Focus()

            cn.Close()
            Exit Sub
        ElseIf Trim(txtName.Text) = "" Then
            MsgBox("Wrong Employee ID.", MsgBoxStyle.Critical)
            txtEmpID.Focus()

            cn.Close()
            Exit Sub
        End If

        ' ShowQuit asks for confirmation for this mode; MYQUIT holds the answer.
        ShowQuit(byteOperation)
        If MYQUIT = YES Then
            Dim trn As OleDb.OleDbTransaction = cn.BeginTransaction
            Try
                If byteOperation = Operation.Modify Or byteOperation = Operation.Add Or byteOperation = Operation.Delete Then
                    ' Deleting first makes Add and Modify replace the stored rows instead of
                    ' duplicating them; for Delete this is the whole change.
                    cmd = New OleDb.OleDbCommand("Delete From PS_DeductionSetting Where Emp_ID=? And PayRuleID=?", cn)
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@Emp_ID", txtEmpID.Text))
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@PayRuleID", cmbPayRuleID.Text))
                    cmd.Transaction = trn
                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                End If


                If byteOperation = Operation.Add Or byteOperation = Operation.Modify Then
                    Dim rno, cno As Integer
                    ' Rows - 2 stops at row 14, so the total row is never stored.
                    For rno = Grid.FixedRows To Grid.Rows - 2
                        For cno = Grid.FixedCols To Grid.Cols - 1
                            cmd = New OleDb.OleDbCommand("Insert Into PS_DeductionSetting (PayRuleID,Emp_ID,MonthNo,PayHeadID,PayHeadValue) Values(?,?,?,?,?)", cn)
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@PayRuleID", cmbPayRuleID.Text))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@Emp_ID", txtEmpID.Text))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@MonthNo", Grid.TextMatrix(rno, 4)))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@PayHeadID", Grid.TextMatrix(1, cno)))
                            ' Blank cells are stored as 0, so every month and pay head gets a row.
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@PayHeadValue", IIf(Trim(Grid.TextMatrix(rno, cno)) = "", 0, DeformatNum(Grid.TextMatrix(rno, cno)))))
                            cmd.Transaction = trn
                            cmd.ExecuteNonQuery()
                            cmd = Nothing
                        Next
                    Next
                End If
                trn.Commit()

                cn.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                ' Rolling back leaves the earlier rows, including those the delete removed, as
                ' they were.
                trn.Rollback()
                cn.Close()
            End Try
            ' Reached after either commit or rollback; the form always restarts in Add mode.
            Me.Close()
            ShowDeductionSettingForm(Operation.Add)
        Else
            cn.Close()
            ' A declined delete returns to Modify, whatever mode was active before Ctrl+D.
            If byteOperation = Operation.Delete Then
                byteOperation = Operation.Modify
            End If
        End If
    End Sub

    Private Sub MoveUp()
        ' Stops at the first editable row.
        If Grid.Row > Grid.FixedRows Then Grid.Row = Grid.Row - 1
    End Sub

    Private Sub MoveDown()
        ' Rows - 2 keeps the cursor off the total row.
        If Grid.Row < Grid.Rows - 2 Then Grid.Row = Grid.Row + 1
    End Sub

    Private Sub MoveLeft()
        ' Stops at the first editable column.
        If Grid.Col > Grid.FixedCols Then Grid.Col = Grid.Col - 1
    End Sub

    Private Sub MoveRight()
        ' Stops at the last pay head column.
        If Grid.Col < Grid.Cols - 1 Then Grid.Col = Grid.Col + 1
    End Sub

    ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' '''                Routines For Using MSFlexGrid
    ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    Private Sub SetText()
        If Grid.Col >= Grid.FixedCols Then
            ' Cell positions are in twips; dividing by 15 converts them to pixels at 96 dpi (1440
            ' twips per inch).
            TxtTemp.Top = Grid.Top + Grid.CellTop / 15
            TxtTemp.Left = Grid.Left + Grid.CellLeft / 15
            TxtTemp.Width = Grid.CellWidth / 15
            TxtTemp.Height = Grid.CellHeight / 15
            TxtTemp.BringToFront()
        End If
    End Sub

    Private Sub Grid_EnterCell(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Grid.EnterCell
        ' The edit box appears only over editable cells: past the fixed rows and columns and above
        ' the total row 15.
        If Grid.Row >= Grid.FixedRows And Grid.Row < 15 And Grid.Col >= Grid.FixedCols Then
            TxtTemp.Visible = True
        Else
            TxtTemp.Visible = False
        End If
        If TxtTemp.Visible = True Then
            Call SetText()
            If Grid.Col < Grid.FixedCols Then
                TxtTemp.TextAlign = HorizontalAlignment.Left
            Else
                TxtTemp.TextAlign = HorizontalAlignment.Right
            End If
            ' WantChange stops TxtTemp_TextChanged from copying the loaded text back into the
            ' grid.
            WantChange = True
            TxtTemp.Text = Grid.TextMatrix(Grid.Row, Grid.Col)
            WantChange = False
            TxtTemp.Focus()
        End If
    End Sub

    Private Sub Grid_LeaveCell(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Grid.LeaveCell
        If Grid.Col >= Grid.FixedCols Then
            ' Normalises the cell being left to two decimals, so typed text is stored in the same
            ' format as loaded values.
            Grid.TextMatrix(Grid.Row, Grid.Col) = FormatNum(DeformatNum(Trim(Grid.TextMatrix(Grid.Row, Grid.Col))), 2)
        End If
    End Sub

    Private Sub TxtTemp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTemp.KeyPress
        Dim intKeyAscii As Short
        intKeyAscii = Asc(e.KeyChar)

        ' Escape is passed through unfiltered.
        If intKeyAscii = System.Windows.Forms.Keys.Escape Then
        Else
            If Grid.Col >= Grid.FixedCols And byteOperation <> Operation.Show Then
                ' Outside Show mode, keys are filtered to a signed decimal number.
                Call GetDigit(TxtTemp.Text, intKeyAscii, Mode.SignedFloat)
            End If
        End If

        e.KeyChar = Chr(intKeyAscii)

        If intKeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtTemp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTemp.KeyDown
        Dim KeyCode As System.Windows.Forms.Keys = e.KeyCode
        Dim intShiftKey As Short = e.KeyData \ &H10000

        ' Enter moves one cell right and stays put at the last column; it never moves down a row.
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            MoveRight()
        ElseIf KeyCode = System.Windows.Forms.Keys.Left Then
            MoveLeft()
        ElseIf KeyCode = System.Windows.Forms.Keys.Up Then
            MoveUp()
        ElseIf KeyCode = System.Windows.Forms.Keys.Right Then
            MoveRight()
        ElseIf KeyCode = System.Windows.Forms.Keys.Down Then
            MoveDown()
        End If
    End Sub

    Private Sub TxtTemp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTemp.TextChanged
        ' Each keystroke updates the cell and the totals right away, so the total row always
        ' matches what is typed.
        If WantChange = False Then Grid.TextMatrix(Grid.Row, Grid.Col) = TxtTemp.Text
        SetTotalAmount()
    End Sub

    Private Sub Grid_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Scroll
        ' The box was placed at the cell's old position, so scrolling would leave it over the
        ' wrong cell.
        TxtTemp.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the employee's P_Photograph image, or the error image when there is no row or the data
    ''' cannot be turned into an image.
    ''' </summary>
    Private Sub setPhotoInPictureBox(ByVal lngEmpID As Long)
        Dim cmd As OleDb.OleDbCommand

        Dim cn As New OleDb.OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()
        cmd = New OleDb.OleDbCommand("Select PassportPhoto From P_Photograph Where Emp_ID=? ", cn)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@Emp_ID", lngEmpID))
        Dim dr As OleDb.OleDbDataReader = cmd.ExecuteReader
        If dr.Read Then
            Try
                picMemberPhoto.Image = GetImageFromRawdata(dr("PassportPhoto"))
            Catch ex As Exception
                picMemberPhoto.Image = picMemberPhoto.ErrorImage
            End Try
        Else
            picMemberPhoto.Image = picMemberPhoto.ErrorImage
        End If
        cmd = Nothing

        cn.Close()
    End Sub
    Private Sub cmdCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopy.Click
        ' Copying needs an editable cell to be selected, which is when TxtTemp is visible.
        If TxtTemp.Visible = False Then
            MsgBox("aa")
            Exit Sub
        End If

        Dim ctrno As Integer
        ' Copies the current value down the same column to every later month. At row 5 with 250
        ' typed, rows 6 to 14 get 250 and the earlier rows keep their values.
        For ctrno = Grid.Row + 1 To Grid.Rows - 2
            Grid.TextMatrix(ctrno, Grid.Col) = FormatNum(DeformatNum(TxtTemp.Text), 2)
        Next
        SetTotalAmount()
    End Sub


End Class
