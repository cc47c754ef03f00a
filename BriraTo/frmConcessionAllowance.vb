' Records fee concessions for one student, each a percentage or a fixed amount tied to a voucher
' type, an installment and a fee head. A registration number, either typed in or set in
' lngRegistrationNumber before loading, makes PrintData fetch the student's course and part for
' the current session and fill the grid with that student's concessions for that part. Choosing a
' voucher refills the installment and fee-head lists, and pressing "1" on a grid row copies that
' row into the editors. SaveData checks permissions and input, asks for confirmation, then
' replaces the matching P_Concession rows in one transaction and redraws the grid. The course,
' part, voucher-type and installment fields are shared state written by PrintData and
' cmbVoucher_TextChanged and read by SaveData, so a student must be loaded before saving.
Imports System.Data.OleDb

Public Class frmConcessionAllowance
    ''' <summary>
    ''' Current mode, one of GC__ADDNEW, GC__MODIFY, GC__DELETE or GC__DISPLAY; SaveData branches on
    ''' it and PrintData puts it back to GC__ADDNEW on every load.
    ''' </summary>
    Public byteOperation As Byte                                                'Operation
    ''' <summary>
    ''' Set by the caller before the form loads; a value above 0 opens the form with that student
    ''' already shown and the registration box locked.
    ''' </summary>
    Public lngRegistrationNumber As Long                                        'For Link.

    ''' <summary>
    ''' Perm's AddNew, Modify, Delete and Display flags are compared with "Y" before each matching
    ''' action.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(450)
    ''' <summary>
    ''' strCourseCode and bytePartSeqNo are filled only by PrintData, from the student's part row in
    ''' the form's session; the installment lookups and SaveData depend on them.
    ''' </summary>
    Dim strCourseCode As String
    Dim bytePartSeqNo As Byte
    Dim byteSessionCode As Byte
    ''' <summary>
    ''' Voucher type code, set when the voucher text changes and recomputed from the combo text in
    ''' SaveData.
    ''' </summary>
    Dim byteV_Type As Byte
    ''' <summary>
    ''' For an "All" installment save, this is overwritten with each installment number in turn
    ''' inside the loop.
    ''' </summary>
    Dim byteInstallment_No As Byte
    Dim strFH_Code As String
    ''' <summary>
    ''' 1 means the concession is a percentage and 0 means a fixed amount; it is stored in
    ''' IsConInPer and shown in the grid as "%" or "Rs.".
    ''' </summary>
    Dim byteIsConInPer As Byte

    Private Sub frmConcessionAllowance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim cn As Object = New OleDbConnection, adoCommand As OleDbCommand, adoReader As OleDbDataReader
        cn.ConnectionString = ConString : cn.Open()
        Me.MdiParent = MDIParent1

        ' Offers only receipt-category voucher types with codes above 100 and up to 102; PrintData
        ' later picks the first item as the default.
        adoCommand = New OleDbCommand("Select VoucherTypeName From tblVoucherType Where VoucherTypeCode>100 And VoucherTypeCode<=102 And VoucherCategory='REC'", cn)
        adoReader = adoCommand.ExecuteReader
        cmbVoucher.Items.Clear()
        While adoReader.Read
            cmbVoucher.Items.Add(Trim(adoReader.GetString(0)))
        End While
        adoCommand = Nothing : adoReader = Nothing

        ' Comments already used in earlier concessions are offered as suggestions in the comments
        ' combo.
        adoCommand = New OleDbCommand("Select Distinct Comments From P_Concession", cn)
        adoReader = adoCommand.ExecuteReader
        txtComments.Items.Clear()
        While adoReader.Read
            txtComments.Items.Add(Trim(adoReader.GetString(0)))
        End While
        adoCommand = Nothing : adoReader = Nothing

        byteOperation = GC__ADDNEW : txtOperation.Text = "NEW"
        ' This is the only place byteSessionCode is assigned, so every lookup and insert made by
        ' this form instance uses the session that was current when it opened.
        byteSessionCode = G__CUR_SESSIONCODE
        lblSession.Text = "Effected in Session : (" & Trim(byteSessionCode) & ") " & Trim(G__CUR_SESSIONDESC)

        ' Columns 0 to 4 are hidden (width 0): column 0 holds the registration number and column 1
        ' the comments. Grid_KeyPressEvent reads columns 1 and 5 to 10, and PrintData repeats this
        ' same layout, so both places must change together.
        Grid.FormatString = "|||||<Part|<Voucher|<Installment|Fee Head|>Concession|Per./Rs."
        Grid.Rows = 2
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 0
        Grid.ColWidth(5) = 1000
        Grid.ColWidth(6) = 1900
        Grid.ColWidth(7) = 1800
        Grid.ColWidth(8) = 2200
        Grid.ColWidth(9) = 1200
        Grid.ColWidth(10) = 800

        rdbInPercent.Checked = True : txtFixedAmt.Enabled = False : txtRegNumber.Focus()
        ' The connection is closed first because PrintData opens its own.
        cn.Close()

        If lngRegistrationNumber > 0 Then
            txtRegNumber.Text = lngRegistrationNumber : Call PrintData(lngRegistrationNumber)
            txtRegNumber.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Escape closes the form, and Enter moves focus as Tab does, except on the fee-head combo,
    ''' where cmbFH_KeyPress uses Enter to save.
    ''' </summary>
    Private Sub frmConcessionAllowance_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim intKeyAscii As Short = Asc(e.KeyChar)
        If intKeyAscii = System.Windows.Forms.Keys.Escape Then
            Call ExitPoint()
        ElseIf intKeyAscii = System.Windows.Forms.Keys.Enter And ActiveControl.Name <> cmbFH.Name Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(intKeyAscii)
        If intKeyAscii = 0 Then e.Handled = True
    End Sub
    Private Sub frmConcessionAllowance_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = e.KeyCode
        ' Integer division by &H10000 moves the modifier bits down; for example Ctrl+S gives
        ' KeyData &H20053, and &H20053 \ &H10000 = 2, so 2 means Ctrl alone.
        Dim Shift As Short = e.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.S And Shift = 2 _
        And ActiveControl.Name <> txtRegNumber.Name Then SaveData()
        ' Ctrl+D works only in modify mode; it switches to delete and then saves, and SaveData
        ' switches back to modify if the delete is not allowed or the user declines it.
        If KeyCode = System.Windows.Forms.Keys.D And Shift = 2 _
        And byteOperation = GC__MODIFY And ActiveControl.Name <> txtRegNumber.Name _
        Then byteOperation = GC__DELETE : SaveData()
        ' Ctrl+F opens the registration-number finder, but only in new mode with focus in the
        ' registration box.
        If KeyCode = System.Windows.Forms.Keys.F And Shift = 2 _
        And byteOperation = GC__ADDNEW And ActiveControl.Name = txtRegNumber.Name Then ShowFindAndSetRegistrationNo(txtRegNumber)
    End Sub
    Private Sub txtRegNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegNumber.KeyPress
        Dim intKeyAscii As Short = Asc(e.KeyChar)
        ' If GetDigit leaves intKeyAscii at 0, the lines below mark the key as handled, so the
        ' keystroke is swallowed.
        Call GetDigit(txtRegNumber.Text, intKeyAscii, CommonLibrary.Mode.Unsignedint)
        e.KeyChar = Chr(intKeyAscii)
        If intKeyAscii = 0 Then e.Handled = True
    End Sub
    Private Sub txtRegNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRegNumber.LostFocus
        Dim cn As Object = New OleDbConnection, adoCommand As OleDbCommand
        cn.ConnectionString = ConString : cn.Open()
        'Check if Registration Number Exists Or Not.
        adoCommand = New OleDbCommand("Select Registration_No From P_Student Where Registration_No=" & Val(Trim(txtRegNumber.Text)) & " ", cn)
        ' A blank box is skipped so focus can leave it freely; otherwise the scalar query's result
        ' must equal the typed number before the student is loaded.
        If Trim(txtRegNumber.Text) <> "" Then
            If adoCommand.ExecuteScalar = Long.Parse(txtRegNumber.Text) Then
                Call PrintData(Long.Parse(Trim(txtRegNumber.Text)))
            Else
                MsgBox("Registration Number Dose Not Exists.", MsgBoxStyle.Critical)
                txtRegNumber.Focus()
            End If
        End If
        cn.Close()
    End Sub
    Private Sub ExitPoint()
        ' Blanking the box first means the LostFocus lookup that can fire while the form closes
        ' finds it empty and does nothing.
        txtRegNumber.Text = ""
        Me.Close()
    End Sub
    Private Sub txtInPercent_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInPercent.KeyPress
        Dim intKeyAscii As Short = Asc(e.KeyChar)
        ' The percentage and fixed-amount boxes both accept only unsigned decimal input.
        Call GetDigit(txtInPercent.Text, intKeyAscii, CommonLibrary.Mode.UnsignedFloat)
        e.KeyChar = Chr(intKeyAscii)
        If intKeyAscii = 0 Then e.Handled = True
    End Sub
    Private Sub txtFixedAmt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFixedAmt.KeyPress
        Dim intKeyAscii As Short = Asc(e.KeyChar)
        Call GetDigit(txtFixedAmt.Text, intKeyAscii, CommonLibrary.Mode.UnsignedFloat)
        e.KeyChar = Chr(intKeyAscii)
        If intKeyAscii = 0 Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Only the box for the chosen mode is enabled, and SaveData reads only that box.
    ''' </summary>
    Private Sub rdbInPercent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbInPercent.CheckedChanged
        If rdbInPercent.Checked = True Then
            txtInPercent.Enabled = True : txtInPercent.Focus()
        Else
            txtInPercent.Enabled = False
        End If
    End Sub
    Private Sub rdbFixedAmt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbFixedAmt.CheckedChanged
        If rdbFixedAmt.Checked = True Then
            txtFixedAmt.Enabled = True : txtFixedAmt.Focus()
        Else
            txtFixedAmt.Enabled = False
        End If
    End Sub
    Private Sub cmbFH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFH.KeyPress
        Dim intKeyAscii As Short = Asc(e.KeyChar)
        ' Enter in the fee-head combo saves directly; this matches the Enter exception in the
        ' form's KeyPress handler.
        If intKeyAscii = vbKeyReturn Then Call SaveData()
    End Sub
    Private Sub Grid_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid.KeyPressEvent
        Dim intKeyAscii As Short = e.keyAscii
        ' Asc(1) is the code of the character "1", so pressing "1" on any row below the header
        ' loads that row for editing.
        If intKeyAscii = Asc(1) And Grid.Row > 0 Then
            If Trim(lblPart.Text) = "" Then Exit Sub
            ' A row from a part other than the one loaded opens read-only in display mode; a row
            ' from the same part opens in modify mode.
            If Trim(lblPart.Text) <> Trim(Grid.TextMatrix(Grid.Row, 5)) Then
                byteOperation = GC__DISPLAY : txtOperation.Text = "DISPLAY"
            Else
                byteOperation = GC__MODIFY : txtOperation.Text = "MODIFY"
            End If
            lblPart.Text = Trim(Grid.TextMatrix(Grid.Row, 5))
            ' The voucher is set first because its TextChanged handler refills both the
            ' installment and fee-head lists; the next lines then cut those lists down to this
            ' row's own values.
            cmbVoucher.Text = Trim(Grid.TextMatrix(Grid.Row, 6))
            cmbInstallment.Items.Clear() : cmbInstallment.Items.Add(Trim(Grid.TextMatrix(Grid.Row, 7)))
            cmbInstallment.Text = Trim(Grid.TextMatrix(Grid.Row, 7))
            cmbFH.Items.Clear() : cmbFH.Items.Add(Trim(Grid.TextMatrix(Grid.Row, 8)))
            cmbFH.Text = Trim(Grid.TextMatrix(Grid.Row, 8))
            ' The comments come from hidden column 1.
            txtComments.Text = Trim(Grid.TextMatrix(Grid.Row, 1))
            If Trim(Grid.TextMatrix(Grid.Row, 10)) = "%" Then
                txtFixedAmt.Enabled = False : txtInPercent.Enabled = True
                rdbInPercent.Checked = True
                txtInPercent.Text = Trim(Grid.TextMatrix(Grid.Row, 9))
            Else
                txtFixedAmt.Enabled = True : txtInPercent.Enabled = False
                rdbFixedAmt.Checked = True
                txtFixedAmt.Text = Trim(Grid.TextMatrix(Grid.Row, 9))
            End If
            ' The registration box stays locked while a row is being edited; PrintData unlocks it
            ' again.
            txtRegNumber.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Input is validated in order (registration number, voucher, fee head, amount, installment),
    ''' and the first blank or invalid field stops the save with its connection closed.
    ''' </summary>
    Private Sub SaveData()
        If Perm.AddNew <> "Y" And byteOperation = GC__ADDNEW Then MsgBox("You are not authorised to add new concession.", MsgBoxStyle.Information) : Exit Sub
        If Perm.Modify <> "Y" And byteOperation = GC__MODIFY Then MsgBox("You are not authorised to modify concession.", MsgBoxStyle.Information) : Exit Sub
        ' Going back to modify undoes the mode switch made by Ctrl+D, so a refused delete does not
        ' stay active.
        If Perm.Delete <> "Y" And byteOperation = GC__DELETE Then MsgBox("You are not authorised to delete concession.", MsgBoxStyle.Information) : byteOperation = GC__MODIFY : Exit Sub

        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString : cn.Open()
        If Trim(txtRegNumber.Text) = "" Then MsgBox("Registration Number Should Not Be Blank", MsgBoxStyle.Critical) : txtRegNumber.Focus() : cn.Close() : Exit Sub
        If Trim(cmbVoucher.Text) = "" Then MsgBox("Voucher Type Should Not Be Blank", MsgBoxStyle.Critical) : txtRegNumber.Focus() : cn.Close() : Exit Sub
        If Trim(cmbFH.Text) = "" Then MsgBox("Fee Head Should Not be Blank", MsgBoxStyle.Critical) : cmbFH.Focus() : cn.Close() : Exit Sub

        If rdbInPercent.Checked = True Then
            If Trim(txtInPercent.Text) = "" Then MsgBox("Amount In Percentage Should Not be Blank", MsgBoxStyle.Critical) : txtInPercent.Focus() : cn.Close() : Exit Sub
            ' The percentage must be above 0 and at most 100: "0" is rejected, while "12.5" and
            ' "100" are accepted. A fixed amount is checked only for being blank.
            If Not (IsNumeric(txtInPercent.Text) AndAlso CType(txtInPercent.Text, Double) > 0 AndAlso CType(txtInPercent.Text, Double) <= 100) Then MsgBox("Amount In Percentage Should Be Between 0 to 100.", MsgBoxStyle.Critical) : txtInPercent.Focus() : cn.Close() : Exit Sub
        End If
        If rdbFixedAmt.Checked = True Then
            If Trim(txtFixedAmt.Text) = "" Then MsgBox("Concession Amount Should Not be Blank", MsgBoxStyle.Critical) : txtFixedAmt.Focus() : cn.Close() : Exit Sub
        End If

        If Trim(cmbInstallment.Text) = "" Then MsgBox("Installment Should Not be Blank", MsgBoxStyle.Critical) : txtInPercent.Focus() : cn.Close() : Exit Sub

        ' Only MYQuit = YES goes on to write.
        Call ShowQuit(byteOperation)
        If MYQuit = YES Then
            Dim adoCommand As OleDbCommand, adoCommandI As OleDbCommand, dblConcession As Double, adoInstallmentReader As OleDbDataReader
            ' Descriptions are turned back into codes; for "All", byteInstallment_No is replaced
            ' for each installment in the loop below.
            byteV_Type = GetVoucherTypeCodeToName(cmbVoucher.Text)
            byteInstallment_No = GetInstallmentNoToDesc(byteSessionCode, byteV_Type, strCourseCode, bytePartSeqNo, cmbInstallment.Text)
            strFH_Code = GetFH_CodeToFH_Desc(cmbFH.Text)
            If rdbInPercent.Checked Then
                byteIsConInPer = 1 : dblConcession = txtInPercent.Text
            Else
                byteIsConInPer = 0 : dblConcession = txtFixedAmt.Text
            End If
            adoInstallmentReader = Nothing
            ' For "All", every installment defined for this session, course, part and voucher type
            ' is read, and each one gets its own row.
            If Trim(cmbInstallment.Text) = "All" Then
                adoCommandI = New OleDbCommand("Select Installment_No From P_Installment Where SessionCode=" & byteSessionCode & " " _
                    & "And CourseCode=? And Part_Seq_No=" & bytePartSeqNo & " And V_Type=" & byteV_Type & " ", cn)
                adoCommandI.Parameters.Add(New OleDbParameter("@CourseCode", strCourseCode))
                adoInstallmentReader = adoCommandI.ExecuteReader
            End If

            Dim objTrans As OleDbTransaction = cn.BeginTransaction
            Try
                ' New, modify and delete all delete the row for this registration, part, voucher type,
                ' installment and fee head; new and modify then insert it again. Saving the same key
                ' twice therefore replaces the concession instead of duplicating it.
                If byteOperation = GC__ADDNEW Or byteOperation = GC__MODIFY Or byteOperation = GC__DELETE Then
                    If Trim(cmbInstallment.Text) = "All" Then
                        ' Each installment gets its own delete and reinsert, so "All" is saved as
                        ' one row per installment; if no installments are defined, nothing is
                        ' written.
                        While adoInstallmentReader.Read
                            byteInstallment_No = adoInstallmentReader.GetByte(0)
                            adoCommand = New OleDbCommand("Delete From P_Concession Where Registration_No=" & Long.Parse(txtRegNumber.Text) & " " _
                                & "And Part_Seq_No=" & bytePartSeqNo & " And V_Type=" & byteV_Type & " " _
                                & "And Installment_No=" & byteInstallment_No & " And FH_Code=?", cn)
                            ' OleDb binds "?" placeholders by position, not by name, so the order
                            ' of Parameters.Add must match the order of the "?" marks in the SQL.
                            adoCommand.Parameters.Add(New OleDbParameter("@FH_Code", Trim(strFH_Code)))
                            adoCommand.Transaction = objTrans : adoCommand.ExecuteNonQuery() : adoCommand = Nothing

                            If byteOperation <> GC__DELETE Then
                                adoCommand = New OleDbCommand("Insert Into P_Concession (Registration_No,Part_Seq_No,V_Type,Installment_No,FH_Code,Concession,IsConInPer,Comments,SessionCode) Values(" _
                                    & Long.Parse(txtRegNumber.Text) & "," & bytePartSeqNo & "," & byteV_Type & "," & byteInstallment_No & ",?," & dblConcession & "," & byteIsConInPer & ",?," & byteSessionCode & ")", cn)
                                adoCommand.Parameters.Add(New OleDbParameter("@FH_Code", Trim(strFH_Code)))
                                adoCommand.Parameters.Add(New OleDbParameter("@Comments", Trim(txtComments.Text)))
                                adoCommand.Transaction = objTrans : adoCommand.ExecuteNonQuery() : adoCommand = Nothing
                            End If
                        End While
                    Else
                        adoCommand = New OleDbCommand("Delete From P_Concession Where Registration_No=" & Long.Parse(txtRegNumber.Text) & " " _
                            & "And Part_Seq_No=" & bytePartSeqNo & " And V_Type=" & byteV_Type & " " _
                            & "And Installment_No=" & byteInstallment_No & " And FH_Code=?", cn)
                        adoCommand.Parameters.Add(New OleDbParameter("@FH_Code", Trim(strFH_Code)))
                        adoCommand.Transaction = objTrans : adoCommand.ExecuteNonQuery() : adoCommand = Nothing

                        If byteOperation <> GC__DELETE Then
                            adoCommand = New OleDbCommand("Insert Into P_Concession (Registration_No,Part_Seq_No,V_Type,Installment_No,FH_Code,Concession,IsConInPer,Comments,SessionCode) Values(" _
                                & Long.Parse(txtRegNumber.Text) & "," & bytePartSeqNo & "," & byteV_Type & "," & byteInstallment_No & ",?," & dblConcession & "," & byteIsConInPer & ",?," & byteSessionCode & ")", cn)
                            adoCommand.Parameters.Add(New OleDbParameter("@FH_Code", Trim(strFH_Code)))
                            adoCommand.Parameters.Add(New OleDbParameter("@Comments", Trim(txtComments.Text)))
                            adoCommand.Transaction = objTrans : adoCommand.ExecuteNonQuery() : adoCommand = Nothing
                        End If
                    End If
                End If
                ' The commit runs only after every statement has succeeded; any exception rolls
                ' all of them back, so an "All" save is applied in full or not at all.
                objTrans.Commit()
                cn.Close()
            Catch exp As Exception
                MsgBox(exp.Message) : MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical) : objTrans.Rollback() : cn.Close()
            End Try
            ' The grid is reloaded whether the save succeeded or failed, which also returns the
            ' form to new mode.
            PrintData(Long.Parse(Trim(txtRegNumber.Text)))
        Else
            ' If the user declines a delete, the form goes back to modify mode, as it does when a
            ' delete is refused.
            If byteOperation = GC__DELETE Then byteOperation = GC__MODIFY
            cn.Close()
        End If

    End Sub
    Private Sub PrintData(ByVal lngRegistrationNo As Long)
        ' Without display permission nothing is loaded, and the earlier form state stays as it
        ' was.
        If Perm.Display <> "Y" Then MsgBox("You are not authorised to display the concession details.", MsgBoxStyle.Information) : Exit Sub
        Dim cn As Object = New OleDbConnection, adoCommand As OleDbCommand, adoReader As OleDbDataReader, i As Integer
        cn.ConnectionString = ConString : cn.Open()
        byteOperation = GC__ADDNEW : txtOperation.Text = "NEW" : txtRegNumber.Enabled = True
        ' The student's part row must exist in the form's session; a student with no part row in
        ' this session gets "Invalid Registration Number" even if the student exists. Only the
        ' first matching row is used.
        adoCommand = New OleDbCommand("Select StudentName,CourseCode,Part_Seq_No From P_Student,P_StudentInPart Where P_StudentInPart.Registration_No=" & lngRegistrationNo & " And P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=" & byteSessionCode & " ", cn)
        adoReader = adoCommand.ExecuteReader
        If adoReader.Read Then
            lblName.Text = adoReader.GetString(0)
            strCourseCode = adoReader.GetString(1)
            lblCourse.Text = GetCourseDescToCourseCode(strCourseCode)
            bytePartSeqNo = adoReader.GetByte(2)
            lblPart.Text = GetPart(strCourseCode, bytePartSeqNo)
        Else
            MsgBox("Invalid Registration Number.", MsgBoxStyle.Critical) : txtRegNumber.Focus() : cn.Close() : Exit Sub
        End If
        adoCommand = Nothing : adoReader = Nothing

        ' Setting the first voucher can raise cmbVoucher_TextChanged, which now has the course and
        ' part it needs to list installments and fee heads.
        If cmbVoucher.Items.Count > 0 Then
            cmbVoucher.Text = cmbVoucher.Items(0)
            byteV_Type = GetVoucherTypeCodeToName(cmbVoucher.Text)
        End If

        ' All of the student's concessions are read, from every session; the loop below keeps only
        ' those for the loaded part.
        adoCommand = New OleDbCommand("Select Registration_No,Part_Seq_No,V_Type,Installment_No,FH_Code,Concession,IsConInPer,Comments From P_Concession Where Registration_No=" & lngRegistrationNo & " ", cn)
        adoReader = adoCommand.ExecuteReader
        ' i is the next grid row to fill, since row 0 is the header.
        i = 1
        Grid.Clear()
        Grid.FormatString = "|||||<Part|<Voucher|<Installment|Fee Head|>Concession|Per./Rs."
        Grid.Rows = 2
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 0
        Grid.ColWidth(5) = 1000
        Grid.ColWidth(6) = 1900
        Grid.ColWidth(7) = 1800
        Grid.ColWidth(8) = 2200
        Grid.ColWidth(9) = 1200
        Grid.ColWidth(10) = 800

        While adoReader.Read
            ' Rows are matched by part description from GetPart, not by part number.
            If Trim(lblPart.Text) = Trim(GetPart(Trim(strCourseCode), adoReader.GetByte(1))) Then
                Grid.Col = 0 : Grid.Row = i : Grid.Text = adoReader.GetInt64(0)
                Grid.Col = 1 : Grid.Row = i : Grid.Text = adoReader.GetString(7)
                Grid.Col = 5 : Grid.Row = i : Grid.Text = GetPart(Trim(strCourseCode), adoReader.GetByte(1))
                Grid.Col = 6 : Grid.Row = i : Grid.Text = GetVoucherTypeNameToCode(adoReader.GetByte(2))
                ' The installment description is looked up in the session the student was in for
                ' that part, which may differ from the form's session.
                Grid.Col = 7 : Grid.Row = i : Grid.Text = GetInstallmentDescToNo(GetSessionCodeOfStudent(lngRegistrationNo, adoReader.GetByte(1)), adoReader.GetByte(2), strCourseCode, adoReader.GetByte(1), adoReader.GetByte(3))
                Grid.Col = 8 : Grid.Row = i : Grid.Text = GetFH_DescToFH_Code(adoReader.GetString(4))
                Grid.Col = 9 : Grid.Row = i : Grid.Text = adoReader.GetDouble(5)
                Grid.Col = 10 : Grid.Row = i : Grid.Text = IIf(adoReader.GetByte(6) = 1, "%", "Rs.")
                ' The grid is kept one row ahead of the data. For example, three matches take it
                ' from 2 rows to 5, and the line after the loop trims it to 4 (header plus three);
                ' with no matches it ends at just the header.
                Grid.Rows = Grid.Rows + 1
                i = i + 1
            End If
        End While
        Grid.Rows = Grid.Rows - 1
        ' Selects the whole first data row when there is one.
        If Grid.Rows > 1 Then Grid.Row = 1 : Grid.Col = 0 : Grid.ColSel = Grid.Cols - 1
        cn.Close()
    End Sub
    Private Sub cmbVoucher_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVoucher.TextChanged
        Dim cn As Object = New OleDbConnection, adoCommand As OleDbCommand, adoReader As OleDbDataReader
        cn.ConnectionString = ConString : cn.Open()
        ' Every voucher change resets the installment to "All", which is always the first choice
        ' in the list.
        cmbInstallment.Items.Clear() : cmbInstallment.Items.Add("All") : cmbInstallment.Text = "All"
        'Get Installment
        If Trim(cmbVoucher.Text) <> "" Then byteV_Type = GetVoucherTypeCodeToName(Trim(cmbVoucher.Text))
        ' Specific installments are listed only once a registration number is entered, because
        ' they depend on the course and part that PrintData loads.
        If Trim(cmbVoucher.Text) <> "" And Trim(txtRegNumber.Text) <> "" Then
            adoCommand = New OleDbCommand("Select Inst_Description From P_Installment Where SessionCode=" & byteSessionCode & " " _
            & "And CourseCode=? And Part_Seq_No=" & bytePartSeqNo & " And V_Type=" & byteV_Type & " ", cn)
            adoCommand.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strCourseCode)))
            adoReader = adoCommand.ExecuteReader
            While adoReader.Read
                cmbInstallment.Items.Add(Trim(adoReader.GetString(0)))
            End While
            adoCommand = Nothing : adoReader = Nothing
        End If

        If Trim(cmbVoucher.Text) <> "" Then
            'Get Fee Head
            adoCommand = New OleDbCommand("Select FH_Code From P_FH_InVoucher Where SessionCode=" & byteSessionCode & " " _
                & "And V_Type=" & byteV_Type & " ", cn)
            adoReader = adoCommand.ExecuteReader
            cmbFH.Items.Clear()
            While adoReader.Read
                ' The combo shows fee-head descriptions; SaveData converts the chosen description
                ' back to a code with GetFH_CodeToFH_Desc.
                cmbFH.Items.Add(GetFH_DescToFH_Code(Trim(adoReader.GetString(0))))
            End While
            adoCommand = Nothing : adoReader = Nothing
        End If
        cn.Close()
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Call SaveData()
    End Sub
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Call ExitPoint()
    End Sub
End Class
