''' <summary>
''' Maintains the PS_Department table, where each department has a name and a sequence number,
''' through a form that lists every department in a grid and edits one record at a time.
''' ByteOperation holds the current mode: the caller sets it, it becomes modify when an existing
''' name is typed or picked from the grid, and it becomes delete on Ctrl+D. SaveData reads that mode
''' to choose insert, update or delete. Perm's "Y" flags decide whether the list is shown and
''' whether each kind of write is allowed. Each database step opens and closes its own OleDb
''' connection, and a confirmed save closes this form and opens a fresh one in add mode.
''' </summary>
Public Class frmDepartment
    Public ByteOperation As Byte '1 For Add #2 For Update #3 For Delete
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(800)
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub frmDepartment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.MdiParent = MDIParent1
        If ByteOperation = GC__ADDNEW Then
            lblHeading.Text = "Department Creation"
        End If
        FillGrid()
    End Sub
    Private Sub frmDepartment_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Escape (27) leaves the form; Enter (13) acts like Tab except in txtSeqNo, whose own
        ' KeyPress handler saves on Enter instead.
        Dim lngKeyAscii As Short = Asc(e.KeyChar)
        If lngKeyAscii = System.Windows.Forms.Keys.Escape Then
            ExitPoint()
        ElseIf lngKeyAscii = System.Windows.Forms.Keys.Enter And ActiveControl.Name <> txtSeqNo.Name Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(lngKeyAscii)
        ' A zero code follows the old KeyAscii convention, marking the key as swallowed.
        If lngKeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub frmDepartment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim lngKeyCode As Short = e.KeyCode
        ' Dividing KeyData by &H10000 keeps only the modifier bits, so Ctrl alone gives 2
        ' (Keys.Control is &H20000), Shift gives 1 and Alt gives 4; Ctrl+Shift would give 3 and is
        ' ignored.
        Dim lngShiftKeyCode As Short = e.KeyData \ &H10000
        Select Case lngKeyCode
            Case System.Windows.Forms.Keys.Down
                Grid.Col = 0
                Grid.Focus()
        End Select
        If lngKeyCode = System.Windows.Forms.Keys.S And lngShiftKeyCode = 2 Then  'If Ctrl+S then Save
            Call SaveData()
        ElseIf lngKeyCode = System.Windows.Forms.Keys.D And lngShiftKeyCode = 2 And Not ByteOperation = GC__ADDNEW Then  'If Ctrl+D then Delete
            ByteOperation = GC__DELETE
            Call SaveData()
        End If
    End Sub
    Private Sub txtDepartment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDepartment.TextChanged
        ' Typing searches grid column 5, where FillGrid writes the names. The Visible check stops
        ' text set while the form is loading from moving the grid.
        If Not ByteOperation = GC__DISPLAY And Me.Visible = True Then
            CommonLibrary.MSHGridFind(Grid, txtDepartment.Text, 5)
        End If
    End Sub
    Private Sub txtDepartment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDepartment.KeyDown
        If Not ByteOperation = GC__DISPLAY And Me.Visible = True Then
            CommonLibrary.MoveUpDown(Grid, e.KeyCode)
        End If
    End Sub
    Private Sub txtDepartment_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDepartment.LostFocus
        Dim con As New OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        con.ConnectionString = ConString
        con.open()
        cmd = New OleDb.OleDbCommand("Select DepartmentName From PS_Department  Where DepartmentName=?", con)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@DepartmentName", Trim(txtDepartment.Text)))
        ' Loads the record only on an exact match after trimming. When no row exists the
        ' comparison fails for any non-blank name, and blank text never loads anything.
        If Trim(cmd.ExecuteScalar()) = Trim(txtDepartment.Text) And Trim(txtDepartment.Text) <> "" Then
            ByteOperation = GC__MODIFY
            Call PrintData(Trim(txtDepartment.Text))
        End If
        con.Close()
    End Sub
    Private Sub txtSeqNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSeqNo.KeyPress
        Dim lngKeyAscii As Short = Asc(e.KeyChar)
        Select Case lngKeyAscii
            Case System.Windows.Forms.Keys.Enter
                SaveData()
            Case Else
                ' If GetDigit leaves lngKeyAscii at zero, the key is marked handled and never
                ' reaches the box, so only unsigned-integer input gets through.
                CommonLibrary.GetDigit(txtSeqNo.Text, lngKeyAscii, Mode.Unsignedint)
                e.KeyChar = Chr(lngKeyAscii)
                If lngKeyAscii = 0 Then
                    e.Handled = True
                End If
        End Select
    End Sub
    Private Sub Grid_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid.KeyPressEvent
        Dim lngKeyAscii As Short = Asc((e.keyAscii))
        Select Case lngKeyAscii
            ' Keys.D1 is 49, the character "1", so pressing 1 in the grid opens the selected row's
            ' name, taken from column 5, for alteration.
            Case System.Windows.Forms.Keys.D1
                ByteOperation = GC__MODIFY
                PrintData(Grid.get_TextMatrix(Grid.Row, 5))
            Case Else
        End Select
    End Sub
    Private Sub ExitPoint()
        ' Clearing the name first means any LostFocus raised while closing sees blank text and
        ' does no lookup.
        txtDepartment.Text = ""
        Me.Close()
    End Sub
    Private Sub FillGrid()
        Dim dsGrade As OleDb.OleDbDataReader
        Dim iCnt As Integer
        ' Without the display permission the grid stays empty and no connection is opened.
        If Not Perm.Display = "Y" Then
            MsgBox("You are not authorised to display Employee Department.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim con As New OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        con.ConnectionString = ConString
        con.open()
        cmd = New OleDb.OleDbCommand("Select DepartmentName,SeqNo From PS_Department  Order by DepartmentName", con)
        dsGrade = cmd.ExecuteReader()
        iCnt = 1
        Grid.Clear()
        Grid.FormatString = "|||||<Department Name |<Sequence No"
        Grid.Rows = 2
        ' Columns 0 to 4 have zero width and stay hidden, so only the name (column 5) and sequence
        ' number (column 6) are visible.
        Grid.set_ColWidth(0, 0)
        Grid.set_ColWidth(1, 0)
        Grid.set_ColWidth(2, 0)
        Grid.set_ColWidth(3, 0)
        Grid.set_ColWidth(4, 0)
        Grid.set_ColWidth(5, 3500)
        Grid.set_ColWidth(6, 2500)
        ' Each record fills row iCnt and then adds a spare row. With 3 departments, Rows goes from
        ' 2 to 5, and the subtraction after the loop leaves 4, a header plus 3 data rows. With
        ' none, it ends at 1, just the header, and the selection below is skipped.
        Do While dsGrade.Read
            Grid.Col = 5
            Grid.Row = iCnt
            Grid.Text = dsGrade.GetString(0)
            Grid.Col = 6
            Grid.Row = iCnt
            ' SeqNo is read with GetByte, so the column is expected to hold a one-byte value from
            ' 0 to 255.
            Grid.Text = dsGrade.GetByte(1)
            Grid.Rows = Grid.Rows + 1
            iCnt = iCnt + 1
        Loop
        Grid.Rows = Grid.Rows - 1
        If Grid.Rows > 1 Then
            Grid.Row = 1
            Grid.Col = 0
            Grid.ColSel = Grid.Cols - 1
        End If
        con.close()
    End Sub
    Private Sub SaveData()
        Dim cmd As OleDb.OleDbCommand
        Dim Con As New OleDb.OleDbConnection
        ' Permission is checked against the current mode before any connection is opened, so a
        ' refusal needs no cleanup.
        If Not Perm.AddNew = "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new Department.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Not Perm.Modify = "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify Department.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Not Perm.Delete = "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete Department.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Con.ConnectionString = ConString
        Con.open()
        Dim trn As OleDb.OleDbTransaction
        If Trim(txtDepartment.Text) = "" Then
            MsgBox("Department Name Should Not be Blank", MsgBoxStyle.Critical)
            txtDepartment.Focus()
            Con.Close()
            Exit Sub
        End If
        cmd = New OleDb.OleDbCommand("Select DepartmentName From PS_Department Where DepartmentName=?", Con)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@DepartmentName", Trim(txtDepartment.Text)))
        ' Duplicates are blocked only when adding. In modify or delete mode the name is expected
        ' to exist already.
        If Trim(cmd.ExecuteScalar()) = Trim(txtDepartment.Text) And ByteOperation = GC__ADDNEW Then
            MsgBox("Department Name Already Exists.", MsgBoxStyle.Critical)
            txtDepartment.Focus()
            cmd = Nothing
            Con.Close()
            Exit Sub
        End If
        cmd = Nothing
        If Trim(txtSeqNo.Text) = "" Then
            MsgBox("Sequence Number Should Not be Blank", MsgBoxStyle.Critical)
            Con.Close()
            txtSeqNo.Focus()
            Exit Sub
        End If
        If ByteOperation = GC__DELETE Then 'For Delete Mode  
            ' A department that any PS_Employee row still names cannot be deleted; this check runs
            ' before the confirmation prompt.
            If DatabaseLibrary.IsExistStrValue("PS_Employee", "Department", Trim(txtDepartment.Text)) Then
                MsgBox("Deletion Ristricted...! This department is associate with one of the employee.", MsgBoxStyle.Critical)
                Con.Close()
                Exit Sub
            End If
        End If
        CommonLibrary.ShowQuit(ByteOperation)
        ' Only MYQUIT = YES goes on to write. Any other answer changes nothing.
        If CommonLibrary.MYQUIT = YES Then
            trn = Con.BeginTransaction
            Try
                ' Each command must be given the open transaction, because OleDb refuses to run a
                ' command on a connection whose transaction has not been assigned to it.
                If ByteOperation = GC__ADDNEW Then   '  For Save mode
                    cmd = New OleDb.OleDbCommand("Insert Into PS_Department (DepartmentName,SeqNo) Values(?,?)", Con)
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@DepartmentName", Trim(txtDepartment.Text)))
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@SeqNo", Trim(txtSeqNo.Text)))
                    cmd.Transaction = trn
                    cmd.ExecuteNonQuery()
                ElseIf ByteOperation = GC__MODIFY Then  '  For Update Mode  
                    ' The name is the key and cannot be edited in modify mode, because PrintData
                    ' disables the box, so only SeqNo changes.
                    cmd = New OleDb.OleDbCommand("Update PS_Department Set SeqNo=? Where DepartmentName=?", Con)
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@SeqNo", Trim(txtSeqNo.Text)))
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@DepartmentName", Trim(txtDepartment.Text)))
                    cmd.Transaction = trn
                    cmd.ExecuteNonQuery()
                ElseIf ByteOperation = GC__DELETE Then  '  For Delete Mode 
                    cmd = New OleDb.OleDbCommand("Delete From PS_Department Where DepartmentName=?", Con)
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@DepartmentName", Trim(txtDepartment.Text)))
                    cmd.Transaction = trn
                    cmd.ExecuteNonQuery()
                End If
                trn.Commit()
                Con.Close()
            Catch Ex As Exception
                MsgBox(Ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                trn.Rollback()
                Con.Close()
            End Try
            ' After either commit or rollback the form closes and ShowDepartmentForm(GC__ADDNEW) is
            ' called, so this instance is not reused.
            Me.Close()
            ShowDepartmentForm(GC__ADDNEW)
        ElseIf ByteOperation = GC__DELETE Then
            ByteOperation = GC__MODIFY
        End If
        Con.Close()
    End Sub
    Private Sub PrintData(ByVal strDepartment As String)
        Dim cmd As OleDb.OleDbCommand
        Dim dsNew As OleDb.OleDbDataReader
        Dim Con As New OleDb.OleDbConnection
        Con.ConnectionString = ConString
        Con.open()
        ' In add mode nothing is loaded, and the name box stays enabled so a new name can be
        ' entered.
        If Not ByteOperation = GC__ADDNEW Then
            If ByteOperation = GC__MODIFY Then
                lblHeading.Text = "Department Alteration"
            End If
            cmd = New OleDb.OleDbCommand("Select DepartmentName,SeqNo From PS_Department Where DepartmentName=?", Con)
            cmd.Parameters.Add(New OleDb.OleDbParameter("@DepartmentName", Trim(strDepartment)))
            dsNew = cmd.ExecuteReader()
            If dsNew.Read() Then
                txtDepartment.Text = Trim(dsNew.GetString(0))
                txtSeqNo.Text = Trim(dsNew.GetByte(1))
            End If
            ' Locking the name keeps the key the later Update or Delete will match against.
            txtDepartment.Enabled = False
        End If
        Con.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    Private Sub cmbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExit.Click
        ' Shares ExitPoint with the Escape key.
        ExitPoint()
    End Sub
End Class
