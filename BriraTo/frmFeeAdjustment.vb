' Records per-student fee adjustments for one installment of a receipt voucher type in the current
' session. A registration number lookup fills the student, course and part, choosing a voucher
' type loads that course part's installment numbers, and choosing an installment fills the grid
' with fee heads and their fixed amounts. Amounts are edited through the floating TxtTemp box laid
' over the grid cell, and SaveData replaces or deletes the stored rows inside one transaction. The
' course code, part and voucher code are kept in fields by the earlier steps and read by the later
' ones, so the entry order matters.
Option Strict Off
Option Explicit On


Public Class frmFeeAdjustment

    ''' <summary>
    ''' Permission object built with 454; SaveData compares its AddNew, Modify and Delete flags with
    ''' "Y" before doing anything.
    ''' </summary>
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(454)
    ''' <summary>
    ''' Starts as GC__ADDNEW in Load; Ctrl+D switches it to GC__DELETE for one save, and a cancelled
    ''' delete leaves it at GC__MODIFY.
    ''' </summary>
    Dim byteOperation As Byte
    ''' <summary>
    ''' Set from the voucher name when the combo changes and again in SaveData; FillGrid uses
    ''' whichever value was set last.
    ''' </summary>
    Dim VTypeCode As Byte
    ''' <summary>
    ''' Filled by the registration lookup and read by the installment queries; a failed lookup
    ''' clears it but leaves bytePartSeqNo unchanged.
    ''' </summary>
    Dim strCourseCode As String
    Dim bytePartSeqNo As Byte
    ''' <summary>
    ''' Copied from the global session in Load; the student lookup uses this field, while the other
    ''' queries read txtSessionCode.Text.
    ''' </summary>
    Dim byteSessionCode As Byte

    Private Sub frmFeeAdjustment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Declared As Object, so Open and Close are late-bound calls, which Option Strict Off
        ' allows.
        Dim cn As Object = New OleDb.OleDbConnection
        Dim Cmd As OleDb.OleDbCommand
        Dim odr As OleDb.OleDbDataReader

        cn.ConnectionString = ConString
        cn.Open()

        MdiParent = MDIParent1
        byteOperation = GC__ADDNEW

        ' Columns 0 to 4 get width 0 and stay hidden; only the fee head description (5) and the
        ' amount (6) are visible.
        Grid.Rows = 2
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 0
        Grid.ColWidth(5) = 5900
        Grid.ColWidth(6) = 2000

        Grid.Col = 6
        Grid.Row = 1

        byteSessionCode = G__CUR_SESSIONCODE

        txtSessionCode.Text = byteSessionCode
        txtSessionDescription.Text = G__CUR_SESSIONDESC

        ' Lists only receipt-category voucher types with codes 101 and 102.
        Cmd = New OleDb.OleDbCommand("Select VoucherTypeName From tblVoucherType Where VoucherTypeCode>100 And VoucherTypeCode<=102 And VoucherCategory='REC'", cn)
        odr = Cmd.ExecuteReader()
        cmbVoucher.Items.Clear()
        While odr.Read
            cmbVoucher.Items.Add(Trim(odr.GetString(0)))
        End While
        Cmd = Nothing
        odr = Nothing
        txtRegistrationNumber.Focus()

        cn.Close()
    End Sub

    Private Sub frmFeeAdjustment_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Enter becomes a TAB to move to the next control, except inside TxtTemp, where
        ' TxtTemp_KeyDown uses Enter to move between grid rows or to save.
        If KeyAscii = Keys.Escape Then
            ExitPoint()
        ElseIf KeyAscii = Keys.Enter And Me.ActiveControl.Name <> TxtTemp.Name Then
            Windows.Forms.SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmFeeAdjustment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = e.KeyCode
        ' Dividing KeyData by &H10000 keeps only the modifier bits, so 2 means Control alone:
        ' Ctrl+S gives &H20053 \ &H10000 = 2.
        Dim Shift As Short = e.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.S And Shift = 2 Then
            SaveData()
        ElseIf KeyCode = System.Windows.Forms.Keys.D And Shift = 2 Then
            ' If SaveData stops early on permission or validation, the mode is still GC__DELETE
            ' and the previous mode is restored. If the user cancels, SaveData has set GC__MODIFY,
            ' so the restore is skipped.
            Dim bytePrevOperation As Byte = byteOperation
            byteOperation = GC__DELETE
            SaveData()
            If byteOperation = GC__DELETE Then byteOperation = bytePrevOperation
        ElseIf KeyCode = System.Windows.Forms.Keys.F And Shift = 2 And byteOperation = GC__ADDNEW And Me.ActiveControl.Name = txtRegistrationNumber.Name Then
            ShowFindAndSetRegistrationNo(txtRegistrationNumber)
        End If
    End Sub

    Private Sub txtRegistrationNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegistrationNumber.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        ' Limits the box to unsigned whole numbers; a key left at 0 is marked handled below and
        ' never reaches the text.
        GetDigit(txtRegistrationNumber.Text, KeyAscii, Mode.Unsignedint)

        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtRegistrationNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRegistrationNumber.LostFocus
        Dim cn As Object = New OleDb.OleDbConnection
        Dim Cmd As OleDb.OleDbCommand
        Dim odr As OleDb.OleDbDataReader

        cn.ConnectionString = ConString
        cn.Open()

        ' A blank box skips the lookup and leaves the student fields as they were.
        If Trim(txtRegistrationNumber.Text) <> "" Then
            ' Joins the student and student-in-part tables for the current session and uses only
            ' the first row returned.
            Cmd = New OleDb.OleDbCommand("Select StudentName,FatherName,CourseCode,Part_Seq_No,PartSection From P_Student,P_StudentInPart Where P_StudentInPart.Registration_No=? And P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=" & byteSessionCode & " ", cn)
            Cmd.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", txtRegistrationNumber.Text))
            odr = Cmd.ExecuteReader()
            If odr.Read Then
                txtStudentName.Text = odr.GetString(0)
                txtFatherName.Text = odr.GetString(1)
                strCourseCode = odr.GetString(2)
                txtCourse.Text = GetCourseDescToCourseCode(strCourseCode)
                bytePartSeqNo = odr.GetByte(3)
                txtPart.Text = GetPart(strCourseCode, bytePartSeqNo)
            Else
                MsgBox("Invalid Registration Number.", MsgBoxStyle.Critical)
                txtStudentName.Text = ""
                txtFatherName.Text = ""
                txtCourse.Text = ""
                strCourseCode = ""
                txtPart.Text = ""
                txtRegistrationNumber.Focus()
                cn.Close()
                Exit Sub
            End If
        End If
        cn.Close()
    End Sub

    Private Sub cmbVoucher_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVoucher.SelectedValueChanged
        Dim cn As Object = New OleDb.OleDbConnection
        Dim Cmd As OleDb.OleDbCommand
        Dim odr As OleDb.OleDbDataReader

        cn.ConnectionString = ConString
        cn.Open()

        If cmbVoucher.Text = "" Then
            cn.Close()
            Exit Sub
        End If
        ' Resolved even when no student is loaded yet, so a later FillGrid or save sees the
        ' current voucher.
        VTypeCode = GetVoucherTypeCodeToName(cmbVoucher.Text)

        ' The installment list is rebuilt only when the course and part are known; otherwise it
        ' keeps its earlier items.
        If Trim(cmbVoucher.Text) <> "" And Trim(strCourseCode) <> "" And Trim(txtPart.Text) <> "" Then
            Cmd = New OleDb.OleDbCommand("Select Distinct Installment_No From P_Installment Where SessionCode=" & txtSessionCode.Text & " And V_Type=" & VTypeCode & " And CourseCode=? And Part_Seq_No=" & bytePartSeqNo & " ", cn)
            Cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(strCourseCode)))
            odr = Cmd.ExecuteReader()
            txtInstNo.Items.Clear()
            While odr.Read
                txtInstNo.Items.Add(odr.GetByte(0))
            End While
            Cmd = Nothing
            odr = Nothing
        End If
        cn.Close()
    End Sub

    Private Sub txtInstNo_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInstNo.SelectedValueChanged
        ' Picking an installment is what fills the grid.
        If Trim(txtInstNo.Text) <> "" Then
            FillGrid()
        End If
    End Sub

    Private Sub ExitPoint()
        ' With the box empty, a LostFocus raised while the form closes skips the lookup and shows
        ' no invalid-number message.
        txtRegistrationNumber.Text = ""
        Me.Close()
    End Sub

    Private Sub SaveData()
        ' Permission checks come first and run before any connection is opened; only the check for
        ' the current mode can stop the save.
        If Perm.AddNew <> "Y" And byteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new fee adjustment.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Modify <> "Y" And byteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify fee adjustment.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Delete <> "Y" And byteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete fee adjustment.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim cn As Object = New OleDb.OleDbConnection
        Dim Cmd As OleDb.OleDbCommand
        Dim RecCount As Integer
        Dim myTrans As OleDb.OleDbTransaction
        Dim ex As Exception

        cn.ConnectionString = ConString
        cn.Open()

        ' The student name is filled only by a successful lookup, so a blank name here means the
        ' registration number was not found.
        If Trim(txtRegistrationNumber.Text) = "" Then
            MsgBox("Registration Number Should Not Be Blank", MsgBoxStyle.Critical)
            txtRegistrationNumber.Focus()
            cn.Close()
            Exit Sub
        End If
        If Trim(txtStudentName.Text) = "" Then
            MsgBox("Wrong Registration Number.", MsgBoxStyle.Critical)
            txtRegistrationNumber.Focus()
            cn.Close()
            Exit Sub
        End If
        If Trim(cmbVoucher.Text) = "" Then
            MsgBox("Voucher Type Should Not Be Blank", MsgBoxStyle.Critical)
            cmbVoucher.Focus()
            cn.Close()
            Exit Sub
        End If
        If Trim(txtInstNo.Text) = "" Then
            MsgBox("Installment No Should Not Be Blank", MsgBoxStyle.Critical)
            txtInstNo.Focus()
            cn.Close()
            Exit Sub
        End If

        ' Taken again from the combo text so the rows are written under the voucher shown at save
        ' time.
        VTypeCode = GetVoucherTypeCodeToName(cmbVoucher.Text)
        ' The database is only changed when ShowQuit leaves MYQUIT at YES.
        ShowQuit(byteOperation)
        If MYQUIT = YES Then

            myTrans = cn.BeginTransaction
            Try
                ' Add and modify share one path: every row for this session, student, voucher and
                ' installment is deleted, then one row per grid row is inserted, so a save
                ' replaces the whole set.
                If byteOperation = GC__ADDNEW Or byteOperation = GC__MODIFY Then

                    Cmd = New OleDb.OleDbCommand("Delete From P_FeeAdjustment Where SessionCode=" & txtSessionCode.Text & " And Registration_No=? And V_Type=" & VTypeCode & " And Installment_No=" & txtInstNo.Text & " ", cn)
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", txtRegistrationNumber.Text))
                    Cmd.Transaction = myTrans
                    Cmd.ExecuteNonQuery()
                    Cmd = Nothing

                    ' Row 0 is the header, so data rows run from 1 to Rows - 1.
                    For RecCount = 1 To Grid.Rows - 1
                        Cmd = New OleDb.OleDbCommand("Insert Into P_FeeAdjustment (SessionCode,Registration_No,V_Type,Installment_No,FH_Code,Amt_Charges) Values(" & Trim(txtSessionCode.Text) & ",?," & VTypeCode & "," & txtInstNo.Text & ",?,? )", cn)
                        Cmd.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", txtRegistrationNumber.Text))
                        Cmd.Parameters.Add(New OleDb.OleDbParameter("@FH_Code", Trim(Grid.TextMatrix(RecCount, 1))))
                        ' A blank amount cell is stored as 0.
                        Cmd.Parameters.Add(New OleDb.OleDbParameter("@Amt_Charges", IIf(Trim(Grid.TextMatrix(RecCount, 6)) = "", 0, Grid.TextMatrix(RecCount, 6))))
                        Cmd.Transaction = myTrans
                        Cmd.ExecuteNonQuery()
                        Cmd = Nothing

                    Next
                ElseIf byteOperation = GC__DELETE Then
                    Cmd = New OleDb.OleDbCommand("Delete From P_FeeAdjustment Where SessionCode=" & txtSessionCode.Text & " And Registration_No=? And V_Type=" & VTypeCode & " And Installment_No=" & txtInstNo.Text & " ", cn)
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@Registration_No", txtRegistrationNumber.Text))
                    Cmd.Transaction = myTrans
                    Cmd.ExecuteNonQuery()
                    Cmd = Nothing

                End If
                myTrans.Commit()
                cn.Close()

            Catch ex
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                myTrans.Rollback()
                cn.Close()
            End Try

            ' After a save the installment is cleared so the next installment can be chosen for
            ' the same student.
            If byteOperation = GC__ADDNEW Or byteOperation = GC__MODIFY Then
                txtInstNo.Text = Nothing
                txtInstDesc.Text = ""
                FillGrid()
                txtInstNo.Focus()
            ElseIf byteOperation = GC__DELETE Then
                ' A delete closes this form and opens a fresh one through ShowFeeAdjustment.
                Me.Close()
                ShowFeeAdjustment()
            End If
        Else
            ' Cancelling a delete leaves the form in modify mode.
            If byteOperation = GC__DELETE Then
                byteOperation = GC__MODIFY
            End If
        End If

    End Sub


    Private Sub FillGrid()
        Dim RecCount As Integer
        Dim Count As Integer
        Dim cn As Object = New OleDb.OleDbConnection
        Dim Cmd As OleDb.OleDbCommand
        Dim odr As OleDb.OleDbDataReader

        cn.ConnectionString = ConString
        cn.Open()

        ' A blank installment ends the refresh at once and leaves the grid as it is.
        If Trim(txtInstNo.Text) = "" Then
            cn.Close()
            Exit Sub
        End If

        If Trim(cmbVoucher.Text) <> "" And Trim(strCourseCode) <> "" And Trim(txtPart.Text) <> "" And Trim(txtInstNo.Text) <> "" Then
            ' Loads the installment's description and date; with no match both are cleared and the
            ' fee heads are still loaded.
            Cmd = New OleDb.OleDbCommand("Select Inst_Description,InstallmentDate From P_Installment Where SessionCode=" & txtSessionCode.Text & " And V_Type=" & VTypeCode & " And CourseCode=? And Part_Seq_No=" & bytePartSeqNo & " And Installment_No=" & txtInstNo.Text & " ", cn)
            Cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(strCourseCode)))
            odr = Cmd.ExecuteReader()
            If odr.Read Then
                txtInstDesc.Text = odr.GetString(0)
                dtInstDate.Text = Format(odr.GetDateTime(1), "dd-MMM-yyyy")
            Else
                txtInstDesc.Text = ""
                dtInstDate.ResetText()
            End If
        Else
            cn.Close()
            Exit Sub
        End If

        ' Fee heads configured for this voucher type and session, in sequence order, become the
        ' grid rows.
        Cmd = New OleDb.OleDbCommand("Select Sequence_No,FH_Code From P_FH_InVoucher Where V_Type=" & VTypeCode & " And SessionCode=" & txtSessionCode.Text & " Order By Sequence_No ", cn)
        odr = Cmd.ExecuteReader()

        RecCount = 1
        Grid.Clear()
        Grid.FormatString = "|SeqNo|FH_Code|||Fee Heads|Fixed Amount"

        Grid.Rows = 2
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 0
        Grid.ColWidth(5) = 5900
        Grid.ColWidth(6) = 2000
        ' TextChanged fires only when the text differs, so clearing the box first lets the first
        ' assignment below reach the grid.
        TxtTemp.Text = ""

        ' Cells are filled by moving to a cell and setting TxtTemp.Text, which TxtTemp_TextChanged
        ' copies into that cell. Each record adds a row, so one spare blank row always trails the
        ' data.
        While odr.Read
            Grid.Col = 0
            Grid.Row = RecCount
            Grid.Text = odr.GetByte(0)
            Grid.Col = 1
            Grid.Row = RecCount
            TxtTemp.Text = odr.GetString(1)
            Grid.Col = 5
            Grid.Row = RecCount
            TxtTemp.Text = GetFH_DescToFH_Code(odr.GetString(1))
            Grid.Rows = Grid.Rows + 1
            RecCount = RecCount + 1
        End While

        ' Looks up each row's fixed amount from the student, session, voucher, installment and
        ' that row's FH_Code.
        For Count = 1 To Grid.Rows - 1
            Grid.Col = 6
            Grid.Row = Count
            TxtTemp.Text = GetFixedAmountForStudent(txtRegistrationNumber.Text, txtSessionCode.Text, VTypeCode, txtInstNo.Text, Grid.TextMatrix(Count, 1), "")
        Next
        ' Drops the spare row. With 3 fee heads, Rows goes 2 to 5 and back to 4; with none, Rows
        ' goes 2 to 1, leaving only the header.
        Grid.Rows = Grid.Rows - 1

        ' Leaves the cursor on the first amount cell.
        Grid.Col = 6
        Grid.Row = 1

        cn.Close()
    End Sub


    Private Sub MoveUp()
        ' Row 0 is the header, so row 1 is the upper limit.
        If Grid.Row > 1 Then
            Grid.Row = Grid.Row - 1
        End If
    End Sub

    Private Sub MoveDown()
        ' Stops at the last data row.
        If Grid.Row < Grid.Rows - 1 Then
            Grid.Row = Grid.Row + 1
        End If
    End Sub

    Private Sub SetText()
        ' The grid reports cell positions in twips; dividing by 15 turns them into pixels, so a
        ' CellTop of 450 places the box 30 pixels below the grid's top.
        TxtTemp.Top = Grid.Top + (Grid.CellTop / 15)
        TxtTemp.Left = Grid.Left + (Grid.CellLeft / 15)
        TxtTemp.Width = Grid.CellWidth / 15
        TxtTemp.Height = Grid.CellHeight / 15
        TxtTemp.BringToFront()
    End Sub

    Private Sub Grid_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid.EnterCell
        ' Only the amount column accepts typing; the other columns are shown read-only.
        If Grid.Col < 6 Then
            TxtTemp.ReadOnly = True
        Else
            TxtTemp.ReadOnly = False
        End If
        SetText()
        If Grid.Col <= 5 Then
            TxtTemp.TextAlign = HorizontalAlignment.Left
        Else
            TxtTemp.TextAlign = HorizontalAlignment.Right
        End If
        ' Loading the cell's text raises TextChanged, which writes the same value back into the
        ' cell.
        TxtTemp.Text = Grid.TextMatrix(Grid.Row, Grid.Col)
    End Sub

    Private Sub Grid_LeaveCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid.LeaveCell
    End Sub

    Private Sub TxtTemp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTemp.TextChanged
        ' Every change, whether typed or set by FillGrid, is written straight into the current
        ' cell.
        Grid.TextMatrix(Grid.Row, Grid.Col) = TxtTemp.Text
    End Sub

    Private Sub TxtTemp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTemp.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Escape skips the filter and is passed on unchanged.
        If KeyAscii <> Keys.Escape Then
            ' Only the amount column is limited to signed decimal input, and not when G__OPERATION
            ' is GC__DISPLAY.
            If Grid.Col = 6 And G__OPERATION <> GC__DISPLAY Then
                GetDigit(TxtTemp.Text, KeyAscii, Mode.SignedFloat)
            End If
        Else
            Exit Sub
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtTemp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTemp.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000
        ' Enter on the last row saves; Enter on any other row moves down, like the Down arrow.
        If KeyCode = System.Windows.Forms.Keys.Enter And Grid.Row = Grid.Rows - 1 Then
            SaveData()
        ElseIf KeyCode = System.Windows.Forms.Keys.Up Then
            MoveUp()
        ElseIf KeyCode = System.Windows.Forms.Keys.Down Then
            MoveDown()
        ElseIf KeyCode = System.Windows.Forms.Keys.Enter Then
            MoveDown()
        End If
    End Sub

    ''' <summary>
    ''' The same save path as Ctrl+S, in the current mode.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ' The same exit path as pressing Escape.
        ExitPoint()
    End Sub

End Class
