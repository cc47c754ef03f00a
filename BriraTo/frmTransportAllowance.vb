Option Explicit On
Imports System.Data.OleDb
Public Class frmTransportAllowance
    ''' <summary>
    ''' Permission object that SaveData and PrintData check. Each action it gates (AddNew, Modify,
    ''' Delete, Display) runs only when the matching flag is exactly "Y".
    ''' </summary>
    Dim Perm As New PermissionOnCCC(710)
    ''' <summary>
    ''' Session code, copied from G__CUR_SESSIONCODE at load. It is joined into every
    ''' session-filtered query as a plain number.
    ''' </summary>
    Dim byteSessionCode As Byte
    ''' <summary>
    ''' Course code of the student last found by PrintInfo. SaveData and PrintData use it later, so
    ''' it is correct only after a successful lookup.
    ''' </summary>
    Dim strCourseCode As String
    ''' <summary>
    ''' Part sequence of the student last found by PrintInfo. It narrows the installment list, the
    ''' charge rows shown and the rows SaveData writes or deletes.
    ''' </summary>
    Dim bytPartSeqNo As Byte
    ''' <summary>
    ''' V_Type that marks charge and installment rows as transport ones. It is fixed from
    ''' G__TRANSPORT_V_TYPE at load.
    ''' </summary>
    Dim byteV_Type As Byte
    ''' <summary>
    ''' Fee head code written with, and matched against, every P_AdditionalCharges row this form
    ''' touches. It is bound as a parameter each time.
    ''' </summary>
    Dim strFHCode As String
    ''' <summary>
    ''' Installment number for the row being saved. SaveData sets it from the chosen description, or
    ''' from each row read in the "All" case.
    ''' </summary>
    Dim byteInstallment_No As Byte
    ''' <summary>
    ''' Picks SaveData's permission check and its write or delete branch. Load resets it to ADDNEW,
    ''' and Ctrl+D switches it to DELETEREC for one call.
    ''' </summary>
    Public byteOperation As Byte
    ''' <summary>
    ''' Set by the caller before the form is shown. Load treats any value above zero as a
    ''' registration number to load at once.
    ''' </summary>
    Public lngRegistrationNumber As Long

    ''' <summary>
    ''' One connection serves both list fills and is closed before PrintInfo runs, because PrintInfo
    ''' opens its own connection.
    ''' </summary>
    Private Sub frmTransportAllowance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cmd As OleDbCommand
        Dim rst As OleDbDataReader
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()
        Me.MdiParent = MDIParent1
        byteOperation = G__OPERATION

        byteSessionCode = G__CUR_SESSIONCODE
        ' These two globals fix which additional-charge rows the form reads and writes for the
        ' whole time it is open.
        byteV_Type = G__TRANSPORT_V_TYPE : strFHCode = G__TRANSPORT_FEE_HEAD
        ' =============== Filling The Combobox With Transport Point ===============================
        cmd = New OleDbCommand("Select TransportPoint From P_TransportPoints Where Activated=1 ", cn)
        ' Only points with Activated=1 are listed, so a point stored on an older allowance row may
        ' not appear among the items.
        rst = cmd.ExecuteReader
        cmbTransportPoint.Items.Clear()
        While rst.Read
            ' Items are trimmed so they match the trimmed point that PrintInfo writes into the
            ' combo's text.
            cmbTransportPoint.Items.Add(Trim(rst.GetString(0)))
        End While
        cmd = Nothing : rst = Nothing
        ' =============== Filling The Combobox With TransportNo =============================
        cmd = New OleDbCommand("Select Distinct Transport_ID From P_TransportAllowance ", cn)
        rst = cmd.ExecuteReader
        txtTransportNo.Items.Clear()
        While rst.Read
            ' The query has no session filter, so the list offers every Transport_ID in
            ' P_TransportAllowance. Typing a new one is still possible because it is saved from
            ' the combo's text.
            txtTransportNo.Items.Add(Trim(rst.GetString(0)))
        End While
        cmd = Nothing : rst = Nothing
        ' Columns 0-4 are hidden by zero widths below; only Installment, Amount and Comments show.
        ' Rows = 2 keeps the header plus one blank row.
        Grid.FormatString = "|||||<Installment|>Amount|<Comments"
        Grid.Rows = 2
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 0
        Grid.ColWidth(5) = 1500
        Grid.ColWidth(6) = 1000
        Grid.ColWidth(7) = 3000
        ' Every load starts in ADDNEW whatever G__OPERATION held.
        byteOperation = ADDNEW
        ' This default text is stored in the Comments column of each charge row that SaveData
        ' inserts.
        txtComments.Text = "Transport Charges"
        ' The connection is closed before PrintInfo runs, because PrintInfo opens and closes its
        ' own connection.
        cn.Close()
        ' When the caller sets lngRegistrationNumber before showing the form, the student is
        ' loaded and the number is locked.
        If lngRegistrationNumber > 0 Then
            txtRegNumber.Text = lngRegistrationNumber
            PrintInfo()
            txtRegNumber.Enabled = False
        End If
    End Sub

    Private Sub frmTransportAllowance_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim intKeyCode As Short
        intKeyCode = Asc(e.KeyChar)
        ' KeyPreview lets the form see keys before the focused control. Enter acts as Tab
        ' everywhere except in comments, where it saves.
        If intKeyCode = Keys.Escape Then
            ExitPoint()
        ElseIf intKeyCode = Keys.Enter And Me.ActiveControl.Name <> txtComments.Name Then
            SendKeys.Send("{TAB}")
        End If
        ' The code is not changed in this handler, so the key goes through unchanged. Only a
        ' character with code 0 is marked handled.
        e.KeyChar = Chr(intKeyCode)
        If intKeyCode = 0 Then e.Handled = True
    End Sub

    Private Sub frmTransportAllowance_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim intKeyCode, intShift As Short
        ' Dividing KeyData by 65536 leaves only the modifier bits: Shift = 1, Control = 2, Alt =
        ' 4. A value of 2 means Ctrl alone, so Ctrl+Shift+S (3) does not save. For example, Ctrl+S
        ' gives KeyData &H20053, and &H20053 \ 65536 = 2.
        intKeyCode = e.KeyCode : intShift = e.KeyData \ 65536
        If intKeyCode = Keys.S And intShift = 2 Then
            SaveData()
        ElseIf intKeyCode = Keys.D And intShift = 2 And Me.ActiveControl.Name <> txtRegNumber.Name Then
            ' If SaveData stops early (no permission, bad input), the mode is still DELETEREC and
            ' is put back. If the user declines, SaveData sets MODIFY and it stays MODIFY. On a
            ' finished save the form has already closed.
            Dim bytePrevOperation As Byte = byteOperation
            byteOperation = DELETEREC
            SaveData()
            If byteOperation = DELETEREC Then byteOperation = bytePrevOperation
        ElseIf intKeyCode = Keys.F And intShift = 2 And byteOperation = ADDNEW Then
            ShowFindAndSetRegistrationNo(txtRegNumber)
        End If
    End Sub

    Private Sub txtRegNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegNumber.KeyPress
        Dim intKeyCode As Short
        intKeyCode = Asc(e.KeyChar)
        ' GetDigit sets the code to 0 for a rejected key, and the key is then dropped.
        GetDigit(txtRegNumber.Text, intKeyCode, CommonLibrary.Mode.Unsignedint)
        ' Writing the possibly changed code back lets GetDigit's verdict reach the control.
        e.KeyChar = Chr(intKeyCode)
        If intKeyCode = 0 Then e.Handled = True
    End Sub

    Private Sub txtRegNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRegNumber.LostFocus
        ' This reloads every time focus leaves the box, including after a lookup fills it.
        PrintInfo()
    End Sub

    ''' <summary>
    ''' Finds the registration in P_StudentInPart for the current session. On success it fills the
    ''' name, course, part and installment list, the stored transport row and the grid. On failure
    ''' it shows a message and clears the details and grid.
    ''' </summary>
    Private Sub PrintInfo()
        Dim cmd As OleDbCommand
        Dim rst As OleDbDataReader
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()
        ' ====================== When RegNo Field Is Blank =================================
        If Trim(txtRegNumber.Text) = "" Then
            txtStudentName.Text = ""
            cn.Close()
            Exit Sub
        End If
        ' =================== Print The Student Information ==================================
        cmd = New OleDbCommand("Select Registration_No,Part_Seq_No From P_StudentInPart Where Registration_No=? And SessionCode=" & byteSessionCode, cn)
        ' The text must convert to a Long. txtRegNumber_KeyPress limits typed keys to digits, and
        ' an empty box has already returned.
        cmd.Parameters.Add(New OleDbParameter("@Registration_No", CLng(Trim(txtRegNumber.Text))))
        rst = cmd.ExecuteReader
        If rst.Read Then
            ' Registration_No is read as a 64-bit integer and passed to the helper lookups for the
            ' name and course.
            txtStudentName.Text = GetStudentNameToReg(rst.GetInt64(0))
            strCourseCode = GetCourseCodeOfStudent(rst.GetInt64(0))
            ' Part_Seq_No is read as a byte. This value, along with strCourseCode, is what
            ' SaveData and PrintData later rely on.
            bytPartSeqNo = rst.GetByte(1)
            txtCourseDesc.Text = GetCourseDescToCourseCode(strCourseCode)
            txtPart.Text = GetPart(strCourseCode, bytPartSeqNo)
            ' Clearing first stops repeated lookups from stacking up duplicate installment items.
            cmbInstallment.Items.Clear()
            ' "All" is matched by its text in SaveData, where it expands to every installment for
            ' this course, part and V_Type.
            cmbInstallment.Items.Add("All")
            cmbInstallment.Text = "All"
            ' =========================== Filling The Combobox With Installments ======================
            cmd = New OleDbCommand("Select Inst_Description From P_Installment " & _
                                   "Where SessionCode=" & byteSessionCode & " And CourseCode=? And Part_Seq_No=" & bytPartSeqNo & " " & _
                                   "And V_Type=" & byteV_Type & " ", cn)
            ' Only the course code is bound. Session, part and V_Type are joined into the SQL as
            ' numbers.
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strCourseCode)))
            rst = cmd.ExecuteReader
            While rst.Read
                ' These trimmed descriptions are what SaveData passes to GetInstallmentNoToDesc,
                ' so the chosen text must match a stored description.
                cmbInstallment.Items.Add(Trim(rst.GetString(0)))
            End While
            cmd = Nothing : rst = Nothing
            ' ========================== Print Transport Number And Transport Point If There ===========================
            cmd = New OleDbCommand("Select Transport_ID,TransportPoint From P_TransportAllowance Where Registration_No=? And SessionCode=" & byteSessionCode, cn)
            cmd.Parameters.Add(New OleDbParameter("@Registration_No", CLng(Trim(txtRegNumber.Text))))
            rst = cmd.ExecuteReader
            ' Only the first row is used. SaveData keeps one allowance row per registration and
            ' session.
            If rst.Read Then
                ' Transport_ID is shown as stored, untrimmed. The point is trimmed so it matches
                ' an item in the list.
                txtTransportNo.Text = rst.GetString(0)
                cmbTransportPoint.Text = Trim(rst.GetString(1))
            Else
                txtTransportNo.Text = ""
                ' With no stored allowance, both fields are emptied so nothing from an earlier
                ' student is left in them.
                cmbTransportPoint.Text = Nothing
            End If
            ' The text is passed to a Long parameter and converted there. It is already known to
            ' be numeric because CLng above succeeded.
            PrintData(txtRegNumber.Text)
        Else
            MsgBox("Registration Number Does Not Exists In This Session.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            txtRegNumber.Focus()
            txtStudentName.Text = ""
            txtCourseDesc.Text = ""
            txtPart.Text = ""
            ' Resets the grid to the header plus one blank row.
            Grid.Rows = 2
        End If
        cn.Close()
    End Sub

    ''' <summary>
    ''' The form's KeyPress skips the Tab for this box, so Enter here only triggers the save.
    ''' </summary>
    Private Sub txtComments_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtComments.KeyPress
        Dim intKeyCode As Short
        intKeyCode = Asc(e.KeyChar)
        If intKeyCode = Keys.Enter Then SaveData()
    End Sub

    Private Sub ExitPoint()
        ' Blanking the box first means any LostFocus raised while closing makes PrintInfo return
        ' before it queries or shows a message.
        txtRegNumber.Text = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs the permission check, validation and confirmation, then applies all writes in one
    ''' transaction. Afterwards it closes this form and opens a new add-mode entry.
    ''' </summary>
    Private Sub SaveData()
        ' Permission checks come before any validation. Each operation needs its own flag to be
        ' "Y".
        If Perm.AddNew <> "Y" And byteOperation = ADDNEW Then
            Call MsgBox("You are not authorised to allow transport.", vbOKOnly + vbInformation)
            Exit Sub
        End If
        If Perm.Modify <> "Y" And byteOperation = MODIFY Then
            Call MsgBox("You are not authorised to modify transportation.", vbOKOnly + vbInformation)
            Exit Sub
        End If
        If Perm.Delete <> "Y" And byteOperation = DELETEREC Then
            Call MsgBox("You are not authorised to delete transportation.", vbOKOnly + vbInformation)
            Exit Sub
        End If
        Dim cmd, cmd1 As OleDbCommand
        Dim dbl As Double
        Dim rst As OleDbDataReader
        Dim cn As Object = New OleDbConnection
        Dim trn As OleDbTransaction
        Dim ex As Exception
        cn.ConnectionString = ConString
        cn.Open()
        ' ========================= checking For Proper Data Entry ======================
        If Trim(txtStudentName.Text) = "" Then
            Call MsgBox("Wrong Registration Number.", vbOKOnly + vbCritical)
            txtRegNumber.Focus()
            cn.Close()
            Exit Sub
        ElseIf Trim(cmbTransportPoint.Text) = "" Then
            Call MsgBox("Select Transport Point.", vbOKOnly + vbCritical)
            cmbTransportPoint.Focus()
            cn.Close()
            Exit Sub
        ElseIf Val(txtAmount.Text) <= 0 Then
            Call MsgBox("Amount Should Not Be Empty.", vbOKOnly + vbCritical)
            txtAmount.Focus()
            cn.Close()
            Exit Sub
        End If
        rst = Nothing
            ' ShowQuit asks the user to confirm the current operation. The answer is read back
            ' from CommonLibrary.MYQUIT.
            CommonLibrary.ShowQuit(byteOperation)
            If CommonLibrary.MYQUIT = CommonLibrary.YES Then   '================ when confirmation is yes
                ' In the "All" branch this value is overwritten for each installment row read
                ' below.
                byteInstallment_No = GetInstallmentNoToDesc(byteSessionCode, byteV_Type, strCourseCode, bytPartSeqNo, cmbInstallment.Text)
                ' The amount is joined into the INSERT as a number. In the "All" case every
                ' installment row gets this same full value.
                dbl = Val(txtAmount.Text)
                If Trim(cmbInstallment.Text) = "All" Then
                    ' The reader is opened before the transaction begins and is consumed inside
                    ' it, in the loop over installments.
                    cmd1 = New OleDbCommand("Select Installment_No From P_Installment " & _
                                   "Where SessionCode=" & byteSessionCode & " And CourseCode=? And Part_Seq_No=" & bytPartSeqNo & " " & _
                                   "And V_Type=" & byteV_Type & " ", cn)
                    cmd1.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strCourseCode)))
                    rst = cmd1.ExecuteReader
                End If
                ' Each command must have its Transaction set to this object to run under it. Each
                ' command below does so before it executes.
                trn = cn.BeginTransaction()
                Try
                    '============================= Add Data ================================
                    If byteOperation = ADDNEW Or byteOperation = MODIFY Then
                        ' For each installment the old transport charge is deleted and a new one
                        ' inserted, so saving again replaces rows rather than adding to them. For
                        ' example, three installments give three deletes and three inserts, each
                        ' carrying the full amount.
                        If Trim(cmbInstallment.Text) = "All" Then
                            While rst.Read
                                byteInstallment_No = rst.GetByte(0)
                                cmd = New OleDbCommand("Delete From P_AdditionalCharges Where Registration_No=" & Long.Parse(txtRegNumber.Text) & " And Part_Seq_No=" & bytPartSeqNo & _
                                                       " And V_Type=" & byteV_Type & " And Installment_No=" & byteInstallment_No & " And FH_Code=?", cn)
                                cmd.Parameters.Add(New OleDbParameter("@FH_Code", Trim(strFHCode)))
                                cmd.Transaction = trn
                                cmd.ExecuteNonQuery()
                                cmd = Nothing
                                    cmd = New OleDbCommand("Insert Into P_AdditionalCharges (Registration_No,Part_Seq_No,V_Type,Installment_No,FH_Code,Amount,IsInPer,Comments,SessionCode) " & _
                                                           "Values(" & Long.Parse(txtRegNumber.Text) & "," & bytPartSeqNo & "," & byteV_Type & "," & byteInstallment_No & ",?," & dbl & "," & 0 & ",?," & byteSessionCode & ")", cn)
                                    cmd.Parameters.Add(New OleDbParameter("@FH_Code", Trim(strFHCode)))
                                    cmd.Parameters.Add(New OleDbParameter("@Comments", Trim(txtComments.Text)))
                                cmd.Transaction = trn
                                cmd.ExecuteNonQuery()
                                cmd = Nothing
                            End While
                        Else
                            ' A single installment uses the number found from its description. The
                            ' same delete-then-insert pattern keeps one row per installment.
                            cmd = New OleDbCommand("Delete From P_AdditionalCharges Where Registration_No=" & Long.Parse(txtRegNumber.Text) & " And Part_Seq_No=" & bytPartSeqNo & _
                                                    " And V_Type=" & byteV_Type & " And Installment_No=" & byteInstallment_No & " And FH_Code=?", cn)
                            cmd.Parameters.Add(New OleDbParameter("@FH_Code", Trim(strFHCode)))
                            cmd.Transaction = trn
                            cmd.ExecuteNonQuery()
                            cmd = Nothing
                            cmd = New OleDbCommand("Insert Into P_AdditionalCharges (Registration_No,Part_Seq_No,V_Type,Installment_No,FH_Code,Amount,IsInPer,Comments,SessionCode) " & _
                                                    "Values(" & Long.Parse(txtRegNumber.Text) & "," & bytPartSeqNo & "," & byteV_Type & "," & byteInstallment_No & ",?," & dbl & "," & 0 & ",?," & byteSessionCode & ")", cn)
                            cmd.Parameters.Add(New OleDbParameter("@FH_Code", Trim(strFHCode)))
                            cmd.Parameters.Add(New OleDbParameter("@Comments", Trim(txtComments.Text)))
                            cmd.Transaction = trn
                            cmd.ExecuteNonQuery()
                            cmd = Nothing
                        End If
                        ' The allowance is replaced wholesale, which keeps the single row per
                        ' registration and session that PrintInfo reads.
                        cmd = New OleDbCommand("Delete From P_TransportAllowance Where Registration_No=" & Long.Parse(txtRegNumber.Text) & " And SessionCode=" & byteSessionCode & " ", cn)
                        cmd.Transaction = trn
                        cmd.ExecuteNonQuery()
                        cmd = Nothing
                        ' Transport number and point are bound as parameters. An empty transport
                        ' number is accepted, since only the point was validated.
                        cmd = New OleDbCommand("Insert Into P_TransportAllowance (Registration_No,SessionCode,Transport_ID,TransportPoint) " & _
                                               "Values(" & Long.Parse(txtRegNumber.Text) & "," & byteSessionCode & ",?,?)", cn)
                        cmd.Parameters.Add(New OleDbParameter("@Transport_ID", Trim(txtTransportNo.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@TransportPoint", Trim(cmbTransportPoint.Text)))
                        cmd.Transaction = trn
                        cmd.ExecuteNonQuery()
                        cmd = Nothing
                        '============================= Delete Data =============================
                    ElseIf byteOperation = DELETEREC Then
                        If Trim(cmbInstallment.Text) = "All" Then
                            cmd = New OleDbCommand("Delete From P_AdditionalCharges Where Registration_No=" & Long.Parse(txtRegNumber.Text) & " And Part_Seq_No=" & bytPartSeqNo & _
                                                   " And V_Type=" & byteV_Type & " And FH_Code=?", cn)
                            cmd.Parameters.Add(New OleDbParameter("@FH_Code", Trim(strFHCode)))
                            cmd.Transaction = trn
                            cmd.ExecuteNonQuery()
                            cmd = Nothing
                            cmd = New OleDbCommand("Delete From P_TransportAllowance Where Registration_No=" & Long.Parse(txtRegNumber.Text) & " And SessionCode=" & byteSessionCode & " ", cn)
                            cmd.Transaction = trn
                            cmd.ExecuteNonQuery()
                            cmd = Nothing
                        Else
                            cmd = New OleDbCommand("Delete From P_AdditionalCharges Where Registration_No=" & Long.Parse(txtRegNumber.Text) & " And Part_Seq_No=" & bytPartSeqNo & _
                                                   " And V_Type=" & byteV_Type & " And Installment_No=" & byteInstallment_No & " And FH_Code=?", cn)
                            cmd.Parameters.Add(New OleDbParameter("@FH_Code", Trim(strFHCode)))
                            cmd.Transaction = trn
                            cmd.ExecuteNonQuery()
                            cmd = Nothing
                        End If
                    End If
                    ' Nothing is committed until every statement has run; any exception rolls back
                    ' the whole set.
                    trn.Commit()
                    cn.Close()
                Catch ex
                    ' The exception text is shown before the generic message. Rollback then undoes
                    ' every statement run so far.
                    MsgBox(ex.Message, MsgBoxStyle.OkOnly)
                    MsgBox("Database Updation Error. Transaction Not Saved.", vbOKOnly + vbCritical)
                    trn.Rollback()
                    cn.Close()
                End Try
                ' This runs whether the transaction committed or rolled back.
                Me.Close()
                ' A fresh add-mode entry opens in place of this one, after a commit or a rollback
                ' alike.
                ShowTransportAllowance(GC__ADDNEW, 0)
            ElseIf byteOperation = DELETEREC Then
                ' A declined delete leaves the form in modify mode. The Ctrl+D handler then keeps
                ' MODIFY rather than restoring the earlier mode.
                byteOperation = MODIFY
            End If
            ' This is also reached when the user declines. Close on an already closed
            ' OleDbConnection does nothing.
            cn.Close()

    End Sub

    Private Sub cmbTransportPoint_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTransportPoint.SelectedValueChanged
        ' Choosing a stop fills in that stop's charge, which the user can still edit before
        ' saving.
        txtAmount.Text = GetTransportCharge(cmbTransportPoint.Text)
    End Sub

    Private Sub txtAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAmount.KeyPress
        Dim intKeyCode As Short
        intKeyCode = Asc(e.KeyChar)
        ' UnsignedFloat mode is passed so GetDigit judges the key as part of a non-negative
        ' decimal. A rejected key comes back as 0 and is dropped.
        GetDigit(txtAmount.Text, intKeyCode, CommonLibrary.Mode.UnsignedFloat)
        e.KeyChar = Chr(intKeyCode)
        If intKeyCode = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Fills the grid with this registration's charge rows for the current part, V_Type and fee
    ''' head. The query has no session filter. bytPartSeqNo and strCourseCode must already come from
    ''' PrintInfo.
    ''' </summary>
    Private Sub PrintData(ByVal lngRegistrationNo As Long)
        ' Without Display permission the grid is left as it was and no query runs.
        If Perm.Display <> "Y" Then
            Call MsgBox("You are not authorised to display the transportation details.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim cmd As OleDbCommand
        Dim rst As OleDbDataReader
        Dim i As Integer
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()
        cmd = New OleDbCommand("Select Registration_No,Part_Seq_No,V_Type,Installment_No,FH_Code,Amount,IsInPer,Comments " & _
                               "From P_AdditionalCharges Where Registration_No=" & lngRegistrationNo & " And Part_Seq_No=" & bytPartSeqNo & " And V_Type=" & byteV_Type & " And FH_Code=?", cn)
        cmd.Parameters.Add(New OleDbParameter("@FH_Code", Trim(strFHCode)))
        rst = cmd.ExecuteReader
        ' Row 0 is the header, so data starts at row 1.
        i = 1
        ' The grid is cleared and rebuilt with the same layout Load sets, so each call starts from
        ' the header plus one blank row.
        Grid.Clear()
        Grid.FormatString = "|||||<Installment|>Amount|<Comments"
        Grid.Rows = 2
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 0
        Grid.ColWidth(5) = 1500
        Grid.ColWidth(6) = 1000
        Grid.ColWidth(7) = 3000
        While rst.Read
            Grid.Col = 5
            Grid.Row = i
            ' The description is looked up from the row's own V_Type (column 2), Part_Seq_No
            ' (column 1) and Installment_No (column 3), together with the current session and
            ' course.
            Grid.Text = GetInstallmentDescToNo(byteSessionCode, rst.GetByte(2), strCourseCode, rst.GetByte(1), rst.GetByte(3))
            Grid.Col = 6
            Grid.Row = i
            ' Amount is read as a Double, and Comments below as a string, into the visible columns
            ' 6 and 7.
            Grid.Text = rst.GetDouble(5)
            Grid.Col = 7
            Grid.Row = i
            Grid.Text = rst.GetString(7)
            ' Adding a row after each record always leaves one trailing blank row.
            Grid.Rows = Grid.Rows + 1
            i = i + 1
        End While
        ' This drops the trailing blank row. Three records give 2 → 5 → 4 rows, the header plus 3.
        ' No records leaves only the header.
        Grid.Rows = Grid.Rows - 1
        ' Selects the whole first data row when there is one.
        If Grid.Rows > 1 Then
            Grid.Row = 1
            Grid.Col = 0
            ' Setting ColSel to the last column, with Col at 0, makes the selection span the whole
            ' first row.
            Grid.ColSel = Grid.Cols - 1
        End If
        cn.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' The button does the same as Ctrl+S and Enter in the comments box.
        SaveData()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ' The button does the same as Escape.
        ExitPoint()
    End Sub
End Class
