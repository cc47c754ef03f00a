' The form lists academic sessions from P_Session in a flex grid and lets the user add, alter or
' delete one session code with its description. ByteOperation holds the mode. The caller sets it
' before the form loads. It switches to modify when an existing code is typed or picked from the
' grid, and to delete for the length of a Ctrl+D save. SaveData checks permissions and input, asks
' for confirmation through ShowQuit, then runs every write for the chosen mode inside one
' transaction. After a confirmed save the form closes and a new add-new instance opens through
' ShowSessionForm.
Imports System.Data.OleDb
Public Class frmSession

    ''' <summary>
    ''' Public so the caller can set the starting mode before Load; every handler below branches on
    ''' it against GC__ADDNEW, GC__MODIFY, GC__DELETE or GC__DISPLAY.
    ''' </summary>
    Public ByteOperation As Byte
    ''' <summary>
    ''' SaveData compares this object's AddNew, Modify and Delete flags with "Y" before it touches
    ''' the database.
    ''' </summary>
    Private Perm As DatabaseLibrary.PermissionOnCCC = New DatabaseLibrary.PermissionOnCCC(400)
    Private Sub frmSession_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.MdiParent = MDIParent1

        ' Only add-new mode changes the heading; the grid is filled in every mode.
        If ByteOperation = GC__ADDNEW Then
            lblHeading.Text = "Create New Session"
        End If
        FillGrid()
    End Sub

    Private Sub frmSession_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        ' Escape closes the form. Enter acts like Tab everywhere except the description box, whose
        ' own KeyPress handler saves on Enter.
        Dim KeyAscii As Short
        KeyAscii = Asc(e.KeyChar)
        If KeyAscii = Keys.Escape Then
            Call ExitPoint()
        Else
            If KeyAscii = Keys.Enter And Me.ActiveControl.Name <> Me.txtSessionDescription.Name Then
                SendKeys.Send("{TAB}")
            End If
        End If
        ' KeyAscii is written back to the event, and a zero character marks the key as handled so
        ' it is discarded.
        e.KeyChar = Chr(KeyAscii)
        If e.KeyChar = Nothing Then e.Handled = True
    End Sub
    Private Sub frmSession_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = e.KeyCode
        ' Integer division by &H10000 moves the modifier bits down: Ctrl gives 2, Shift 1 and Alt
        ' 4, so 2 means Ctrl alone. For example, Ctrl+S has KeyData &H20053, and &H20053 \ &H10000
        ' = 2.
        Dim Shift As Short = e.KeyData \ &H10000

        ' Down arrow puts focus on the grid at its first column.
        If KeyCode = Keys.Down Then Grid.Col = 0 : Grid.Focus()
        If KeyCode = Keys.S And Shift = 2 Then
            Call SaveData()
        ElseIf KeyCode = Keys.D And Shift = 2 And ByteOperation <> GC__ADDNEW Then
            ByteOperation = GC__DELETE
            Call SaveData()
            ' If SaveData stopped on a validation or permission message, the mode is still delete;
            ' setting it back to modify keeps a later Ctrl+S or Enter from deleting.
            If ByteOperation = GC__DELETE Then ByteOperation = GC__MODIFY
        End If
    End Sub
    Private Sub txtSessionCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSessionCode.KeyDown
        ' Arrow keys in the code box move the grid selection instead. This is skipped in display
        ' mode and while the form is not yet visible.
        If ByteOperation <> GC__DISPLAY And Me.Visible Then
            CommonLibrary.MoveUpDown(Grid, e.KeyCode)
        End If
    End Sub

    Private Sub txtSessionCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSessionCode.KeyPress
        Dim KeyAscii As Short
        KeyAscii = Asc(e.KeyChar)
        ' GetDigit filters the keystroke in unsigned-integer mode. The KeyAscii it leaves is
        ' written back, and a zero character cancels the key.
        CommonLibrary.GetDigit(Me.txtSessionCode.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If e.KeyChar = Nothing Then e.Handled = True
    End Sub

    Private Sub txtSessionCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSessionCode.LostFocus
        ' Leaving the code box with a code that already exists switches to modify mode and loads
        ' that record. The connection is opened before the blank check so that both paths close
        ' it.
        Dim Cnn As New OleDbConnection
        Cnn.ConnectionString = ConString : Cnn.open()
        Dim Cmd As New OleDbCommand("Select SessionCode From P_Session Where SessionCode=? ", Cnn)
        Cmd.Parameters.AddWithValue("@SessionCode", Trim(txtSessionCode.Text))
        If Not Trim(txtSessionCode.Text) = "" Then
            ' The scalar is compared numerically with the typed text. For example, with "5" typed
            ' and row 5 present, 5 = 5 and the record loads.
            If Cmd.ExecuteScalar = Val(txtSessionCode.Text) Then
                ByteOperation = GC__MODIFY
                ' Locking the new-session group keeps the add-only checkboxes out of an
                ' alteration.
                grpNewSession.Enabled = False
                Call PrintData(Trim(txtSessionCode.Text))
            End If
        End If
        Cnn.Close()
    End Sub
    Private Sub txtSessionCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSessionCode.TextChanged
        If ByteOperation <> GC__DISPLAY And Me.Visible Then
            ' While the user types, the row whose column 5 matches the text is located, so the
            ' grid follows the code.
            CommonLibrary.MSHGridFind(Grid, txtSessionCode.Text, 5)
        End If
    End Sub
    Private Sub txtSessionDescription_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSessionDescription.KeyPress

        Dim KeyAscii As Short
        KeyAscii = Asc(e.KeyChar)
        ' Enter in the description box saves at once; the form-level handler leaves Enter alone in
        ' this box.
        If KeyAscii = Keys.Enter Then
            Call SaveData()
        End If
    End Sub

    Private Sub Grid_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid.KeyPressEvent

        Dim KeyAscii As Short = e.keyAscii

        ' Pressing the "1" key on a data row loads that row's code from column 5 for alteration.
        ' Row 0 is the header and is excluded.
        If KeyAscii = Keys.D1 And Grid.Row > 0 Then
            ByteOperation = GC__MODIFY
            grpNewSession.Enabled = False
            Call PrintData(Grid.TextMatrix(Grid.Row, 5))
            Exit Sub
        End If
    End Sub

    Private Sub ExitPoint()
        txtSessionCode.Text = ""
        Me.Close()
    End Sub
    ''' <summary>
    ''' Columns 0 to 4 are hidden with zero width; the code goes in column 5 and the description in
    ''' column 6. One row is added ahead of each read, and the spare blank row is removed
    ''' afterwards. For example, three sessions take Rows from 2 to 5, which then becomes 4: the
    ''' header plus three rows. With no sessions the grid ends with the header only.
    ''' </summary>
    Private Sub FillGrid()
        Dim Cnn As New OleDbConnection
        Cnn.ConnectionString = ConString : Cnn.Open()
        Dim Cmd As New OleDbCommand("Select SessionCode,SessionDesc From P_Session Order by SessionCode", Cnn)
        Dim rdr As OleDbDataReader = Cmd.ExecuteReader
        Dim I As Integer = 1

        Grid.Clear()
        ' In FormatString the "|" separators name the columns, and "<" left-aligns the description
        ' header.
        Grid.FormatString = "|||||Session Code   |<Session Description"
        Grid.Rows = 2
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 0
        Grid.ColWidth(5) = 1400
        Grid.ColWidth(6) = 6000
        While rdr.Read
            Grid.Col = 5
            Grid.Row = I : Grid.Text = rdr.GetByte(0)
            Grid.Col = 6
            Grid.Row = I : Grid.Text = rdr.GetString(1)
            Grid.Rows = Grid.Rows + 1
            I = I + 1
        End While
        Grid.Rows = Grid.Rows - 1
        ' When there is data, the first data row is selected across all columns.
        If Grid.Rows > 1 Then
            Grid.Row = 1 : Grid.Col = 0
            Grid.ColSel = Grid.Cols - 1
        End If
        Cnn.Close()
    End Sub
    Private Sub SaveData()
        ' Each mode needs its own permission. A refusal exits before a connection is opened.
        If Not Perm.AddNew = "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new session.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Not Perm.Modify = "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify session.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Not Perm.Delete = "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete session.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim Cnn As New OleDbConnection
        Cnn.ConnectionString = ConString : Cnn.Open()
        Dim Cmd, Cmd1 As OleDbCommand, TR As OleDbTransaction, ex As Exception
        Dim VarStoreSessionCode As Byte
        If Trim(txtSessionCode.Text) = "" Then MsgBox("Session Code Should Not Be Blank", MsgBoxStyle.Critical) : txtSessionCode.Focus() : Cnn.Close() : Exit Sub
        Cmd = New OleDbCommand("Select SessionCode From P_Session Where SessionCode=? ", Cnn)
        Cmd.Parameters.AddWithValue("@SessionCode", Trim(txtSessionCode.Text))
        ' A duplicate code is an error only when adding; in modify or delete mode the row is
        ' expected to exist.
        If Cmd.ExecuteScalar = Val(txtSessionCode.Text) And ByteOperation = GC__ADDNEW Then
            MsgBox("Session Code Already Exists.")
            txtSessionCode.Focus()
            Cmd = Nothing : Cnn.Close() : Exit Sub
        End If
        Cmd = Nothing
        If Trim(txtSessionDescription.Text) = "" Then MsgBox("Session Description Should Not be Blank", MsgBoxStyle.Critical) : txtSessionDescription.Focus() : Cnn.Close() : Exit Sub
        ' A session is not deleted while students, part enrollments or fee vouchers still refer to
        ' it.
        If ByteOperation = GC__DELETE Then
            If IsExistIntValue("P_Student", "SessionCode", Trim(txtSessionCode.Text)) Then MsgBox("Deletion Ristricted...! There are some enrollment of students in this session.", MsgBoxStyle.Critical) : Cnn.Close() : Exit Sub
            If IsExistIntValue("P_StudentInPart", "SessionCode", Trim(txtSessionCode.Text)) Then MsgBox("Deletion Ristricted...! There are some enrollment of students in this session.", MsgBoxStyle.Critical) : Cnn.Close() : Exit Sub
            If IsExistIntValue("P_FeeVoucher", "SessionCode", Trim(txtSessionCode.Text)) Then MsgBox("Deletion Ristricted...! There are some transactions in this session.", MsgBoxStyle.Critical) : Cnn.Close() : Exit Sub
        End If
        ShowQuit(ByteOperation)
        ' Only MYQUIT = YES goes ahead. Anything else leaves the data untouched.
        If MYQUIT = YES Then
            TR = Cnn.BeginTransaction
            Try
                If ByteOperation = GC__ADDNEW Then          'Add New
                    ' Max(SessionCode) is read before the insert, so it is the highest existing
                    ' session, which becomes the template to copy. On an empty table the Max is
                    ' null, its text is empty, and the value stays 0. For example, with sessions 1
                    ' to 4 and new code 5, fee setup is copied from session 4.
                    Cmd1 = New OleDbCommand("Select Max(SessionCode) From P_Session", Cnn)
                    Cmd1.Transaction = TR
                    If Cmd1.ExecuteScalar.ToString = "" Then VarStoreSessionCode = 0 Else VarStoreSessionCode = Cmd1.ExecuteScalar
                    Cmd1 = Nothing
                    ' Byte.Parse throws for a code above 255. The Catch then rolls back the whole
                    ' transaction.
                    Cmd = New OleDbCommand("Insert Into P_Session (SessionCode,SessionDesc) Values(" & Byte.Parse(txtSessionCode.Text) & ",?)", Cnn)
                    Cmd.Parameters.AddWithValue("@SessionDesc", txtSessionDescription.Text)
                    Cmd.Transaction = TR : Cmd.ExecuteNonQuery()
                    Cmd = Nothing
                    ' The copy and the current-session update happen only when an earlier session
                    ' existed, so both checkboxes have no effect for the very first session.
                    If VarStoreSessionCode > 0 Then
                        If chkFee.Checked Then
                            Cmd = New OleDbCommand("Insert Into P_FH_InVoucher (SessionCode,V_Type,FH_Code,Sequence_No,GroupTitle,GroupSeqNo) Select " & Byte.Parse(txtSessionCode.Text) & ",V_Type,FH_Code,Sequence_No,GroupTitle,GroupSeqNo From P_FH_InVoucher Where SessionCode=" & VarStoreSessionCode & " ", Cnn)
                            Cmd.Transaction = TR : Cmd.ExecuteNonQuery()
                            Cmd = Nothing
                            ' Installment dates are moved forward twelve months so the copied
                            ' schedule falls in the new session.
                            Cmd = New OleDbCommand("Insert Into P_Installment (SessionCode,CourseCode,Part_Seq_No,V_Type,Installment_No,InstallmentDate,Inst_Description,Gender,Category,EnrollType) Select " & Byte.Parse(txtSessionCode.Text) & _
                                                  ",CourseCode,Part_Seq_No,V_Type,Installment_No,DateAdd(Month,12,InstallmentDate),Inst_Description,Gender,Category,EnrollType From P_Installment Where SessionCode=" & VarStoreSessionCode & " ", Cnn)
                            Cmd.Transaction = TR : Cmd.ExecuteNonQuery()
                            Cmd = Nothing

                            Cmd = New OleDbCommand("Insert Into P_AmountInFH (SessionCode,V_Type,FH_Code,CourseCode,Part_Seq_No,Installment_No,Gender,Category,EnrollType,Amt_Charges) " & _
                            " Select " & Byte.Parse(txtSessionCode.Text) & ", V_Type,FH_Code,CourseCode,Part_Seq_No,Installment_No,Gender,Category,EnrollType,Amt_Charges From P_AmountInFH Where SessionCode=" & VarStoreSessionCode & " ", Cnn)
                            Cmd.Transaction = TR : Cmd.ExecuteNonQuery()
                            Cmd = Nothing

                            Cmd = New OleDbCommand("Insert Into P_AmountOnSubject (SessionCode,V_Type,FH_Code,CourseCode,Part_Seq_No,Installment_No,Amt_Charges,Gender,Category,EnrollType,SubjectCode) Select " & Byte.Parse(txtSessionCode.Text) & _
                            ",V_Type,FH_Code,CourseCode,Part_Seq_No,Installment_No,Amt_Charges,Gender,Category,EnrollType,SubjectCode From P_AmountOnSubject Where SessionCode=" & VarStoreSessionCode & " ", Cnn)
                            Cmd.Transaction = TR : Cmd.ExecuteNonQuery()
                            Cmd = Nothing
                        End If

                        If chkCurrent.Checked Then
                            ' The current session is stored encrypted in the environment table.
                            ' The globals, the cookies and the menu caption are then updated to
                            ' match.
                            Cmd = New OleDbCommand("Update P_EnvironmentSetup Set FieldValue='" & Trim(Encrypt_v1(txtSessionCode.Text)) & "' Where FieldDetail='Cur_Session'", Cnn)
                            Cmd.Transaction = TR : Cmd.ExecuteNonQuery()

                            G__CUR_SESSIONCODE = Byte.Parse(txtSessionCode.Text)
                            G__CUR_SESSIONDESC = Trim(txtSessionDescription.Text)
                            IntactTool.AddCoockieEncripted("G__CUR_SESSIONCODE", Trim(G__CUR_SESSIONCODE))
                            IntactTool.AddCoockieEncripted("G__CUR_SESSIONDESC", Trim(G__CUR_SESSIONDESC))

                            frmMenu.lblSession.Text = "Academic Session : " & Trim(G__CUR_SESSIONDESC) & " (" & G__CUR_SESSIONCODE & ")"
                        End If
                    End If
                ElseIf ByteOperation = GC__MODIFY Then        'Modify
                    ' The code box is locked in modify mode, so only the description changes; the
                    ' code is set to its own value.
                    Cmd = New OleDbCommand("Update P_Session Set SessionCode=" & Byte.Parse(txtSessionCode.Text) & ", SessionDesc=? Where SessionCode=" & Byte.Parse(txtSessionCode.Text) & " ", Cnn)
                    Cmd.Parameters.AddWithValue("@SessionDesc", txtSessionDescription.Text)
                    Cmd.Transaction = TR : Cmd.ExecuteNonQuery()
                ElseIf ByteOperation = GC__DELETE Then        'Delete
                    ' Delete removes the session row and its rows in the same four fee tables that
                    ' the add-new copy fills.
                    Cmd = New OleDbCommand("Delete From P_Session Where SessionCode=" & Byte.Parse(txtSessionCode.Text) & " ", Cnn)
                    Cmd.Transaction = TR : Cmd.ExecuteNonQuery()
                    Cmd = New OleDbCommand("Delete From P_FH_InVoucher Where SessionCode=" & Byte.Parse(txtSessionCode.Text) & " ", Cnn)
                    Cmd.Transaction = TR : Cmd.ExecuteNonQuery()
                    Cmd = New OleDbCommand("Delete From P_Installment Where SessionCode=" & Byte.Parse(txtSessionCode.Text) & " ", Cnn)
                    Cmd.Transaction = TR : Cmd.ExecuteNonQuery()
                    Cmd = New OleDbCommand("Delete From P_AmountInFH Where SessionCode=" & Byte.Parse(txtSessionCode.Text) & " ", Cnn)
                    Cmd.Transaction = TR : Cmd.ExecuteNonQuery()
                    Cmd = New OleDbCommand("Delete From P_AmountOnSubject Where SessionCode=" & Byte.Parse(txtSessionCode.Text) & " ", Cnn)
                    Cmd.Transaction = TR : Cmd.ExecuteNonQuery()
                End If
                TR.Commit() : G__CONNECTIONtmp.Close() : Cnn.Close()
            Catch ex
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical) : TR.Rollback() : G__CONNECTIONtmp.Close() : Cnn.Close()
            End Try
            ' The form closes after either commit or rollback, and a new add-new form opens with a
            ' refreshed grid.
            Me.Close()
            ShowSessionForm(GC__ADDNEW)
        Else
            ' A declined confirmation returns delete mode to modify; the record stays on screen.
            If ByteOperation = GC__DELETE Then ByteOperation = GC__MODIFY
            Cnn.Close()
        End If
    End Sub

    ''' <summary>
    ''' Callers pass the code as text, and it is converted to Byte here. In add-new mode nothing is
    ''' loaded. Otherwise the record fills the fields, and the code box is disabled so the key
    ''' cannot be edited.
    ''' </summary>
    Private Sub PrintData(ByVal strSessionCode As Byte)
        Dim Cnn As New OleDbConnection
        Cnn.ConnectionString = ConString : Cnn.Open()
        If Not ByteOperation = GC__ADDNEW Then
            If ByteOperation = GC__MODIFY Then lblHeading.Text = "Session Alteration"
            Dim Cmd As New OleDbCommand("Select SessionCode, SessionDesc From P_Session Where SessionCode=" & strSessionCode & " ", Cnn)
            Dim Rdr As OleDbDataReader = Cmd.ExecuteReader
            If Rdr.Read Then
                txtSessionCode.Text = Rdr.GetByte(0) : txtSessionDescription.Text = Trim(Rdr.GetString(1))
            End If
            txtSessionCode.Enabled = False
        End If
        Cnn.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Call SaveData()
    End Sub

    Private Sub cmbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExit.Click
        Call ExitPoint()
    End Sub

End Class
