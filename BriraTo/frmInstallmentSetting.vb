''' <summary>
''' Maintains per-installment fee amounts. For a session, receipt voucher type, course, part,
''' gender, category and enrollment type, it lists the voucher's fee heads in a grid, loads any
''' stored installment description, date and fixed amounts, and saves or deletes them in
''' P_Installment and P_AmountInFH. Changing a selector or leaving the installment number calls
''' FillGrid, which rebuilds the grid and switches ByteOperation between NEW and ALTER depending on
''' whether that exact installment exists. Amounts are typed into TxtTemp, a text box kept over the
''' current grid cell, whose changes are copied into the cell and re-totalled. SaveData validates,
''' asks ShowQuit for confirmation and writes inside one transaction.
''' </summary>
Public Class frmInstallmentSetting
    ''' <summary>
    ''' Mode compared against GC__ADDNEW, GC__MODIFY and GC__DELETE; any other value shows as
    ''' DISPLAY. FillGrid and the Ctrl+D handler rewrite it while the form is open, so SaveData acts
    ''' on the current value, not the one the form was opened with.
    ''' </summary>
    Public ByteOperation As Byte
    ''' <summary>
    ''' SaveData goes ahead only when the AddNew, Modify or Delete flag matching the current mode
    ''' equals "Y".
    ''' </summary>
    Dim Perm As New PermissionOnCCC(440)

    ''' <summary>
    ''' Sets the mode caption, lays out the grid and fills the voucher, category and course lists
    ''' from the database before the user picks a combination.
    ''' </summary>
    Private Sub frmInstallmentSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MdiParent = MDIParent1

        Dim Cmd As OleDb.OleDbCommand
        Dim Rd As OleDb.OleDbDataReader
        Dim Cn As Object = New OleDb.OleDbConnection
        Cn.ConnectionString = ConString
        Cn.Open()

        If ByteOperation = GC__ADDNEW Then
            txtOperation.Text = "NEW"
        ElseIf ByteOperation = GC__MODIFY Then
            txtOperation.Text = "ALTER"
        ElseIf ByteOperation = GC__DELETE Then
            txtOperation.Text = "DELETE"
        Else
            txtOperation.Text = "DISPLAY"
        End If

        ' Header row plus one data row. Columns 0 to 4 are hidden (width 0); FillGrid keeps the
        ' sequence number in column 0 and the fee-head code in column 1. Column 5 shows the
        ' fee-head name and column 6 holds the editable amount.
        Grid.Rows = 2
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 0
        Grid.ColWidth(5) = 5900
        Grid.ColWidth(6) = 2000

        ' Starts the cursor on the first amount cell.
        Grid.Col = 6
        Grid.Row = 1

        txtSessionCode.Text = G__CUR_SESSIONCODE
        txtSessionDescription.Text = G__CUR_SESSIONDESC

        ' Only 'REC' voucher types with codes above 100 and up to 102 are offered. Selecting the
        ' first one can raise cmbVoucher_SelectedValueChanged and so FillGrid.
        Cmd = New OleDb.OleDbCommand("Select VoucherTypeName From tblVoucherType Where VoucherTypeCode>100 And VoucherTypeCode<=102 And VoucherCategory='REC'", Cn)
        Rd = Cmd.ExecuteReader
        cmbVoucher.Items.Clear()
        While Rd.Read
            cmbVoucher.Items.Add(Trim(Rd.GetString(0)))
        End While
        Cmd = Nothing
        Rd = Nothing
        If cmbVoucher.Items.Count > 0 Then
            cmbVoucher.Text = cmbVoucher.Items.Item(0)
        End If

        'fill the combo of category
        Cmd = New OleDb.OleDbCommand("Select CategoryName From P_Category Where Active='Y'", Cn)
        Rd = Cmd.ExecuteReader
        cmbCategory.Items.Clear()
        While Rd.Read
            cmbCategory.Items.Add(Trim(Rd.GetString(0)))
        End While
        Cmd = Nothing
        Rd = Nothing
        If cmbCategory.Items.Count > 0 Then
            cmbCategory.Text = cmbCategory.Items.Item(0)
        End If

        ' Lists active courses plus any code starting with '##', whatever its Active flag.
        Cmd = New OleDb.OleDbCommand("Select CourseCode From P_Course Where Active='Y' or left(CourseCode,2)='##'", Cn)
        Rd = Cmd.ExecuteReader
        cmbCourseCode.Items.Clear()
        While Rd.Read
            cmbCourseCode.Items.Add(Trim(Rd.GetString(0)))
        End While
        cmbCourseCode.Focus()
        Cmd = Nothing
        Rd = Nothing
        ' Gender and enrollment type are part of every key FillGrid and SaveData use, so they get
        ' defaults here.
        cmbGender.Text = "Male"
        cmbEnrollmentType.Text = "Regular"
        Cn.Close()
    End Sub

    Private Sub frmInstallmentSetting_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        ' Keys.Escape (27) and Keys.Enter (13) equal the ASCII codes, so they compare directly
        ' with KeyChar. Enter becomes Tab except inside TxtTemp, whose KeyDown uses Enter to move
        ' rows and save.
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = Keys.Escape Then
            ExitPoint()
        ElseIf KeyAscii = Keys.Enter And Me.ActiveControl.Name <> TxtTemp.Name Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmInstallmentSetting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = e.KeyCode
        ' KeyData carries Shift, Control and Alt as &H10000, &H20000 and &H40000, so integer
        ' division by &H10000 gives 1, 2 or 4. Shift = 2 means Control alone: Ctrl+S saves, while
        ' Ctrl+Shift+S gives 3 and does nothing.
        Dim Shift As Short = e.KeyData \ &H10000
        If KeyCode = vbKeyS And Shift = 2 Then
            SaveData()
        ElseIf KeyCode = vbKeyD And Shift = 2 Then
            ' Ctrl+D works only outside add mode. It switches to DELETE for one SaveData call.
            If ByteOperation <> GC__ADDNEW Then
                ByteOperation = GC__DELETE
                txtOperation.Text = "DELETE"
                SaveData()
                ' A completed delete closes the form, so IsDisposed keeps this from touching it.
                ' If the delete was refused or stopped by validation, the mode is still DELETE and
                ' the form goes back to ALTER.
                If ByteOperation = GC__DELETE AndAlso Not Me.IsDisposed Then
                    ByteOperation = GC__MODIFY
                    txtOperation.Text = "ALTER"
                End If
            End If
        End If
    End Sub

    Private Sub cmbVoucher_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVoucher.SelectedValueChanged
        ' A blank voucher would give no voucher type for FillGrid's queries.
        If cmbVoucher.Text = "" Then Exit Sub
        FillGrid()
    End Sub

    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged

        Dim Cmd As OleDb.OleDbCommand
        Dim Rd As OleDb.OleDbDataReader
        Dim cn As Object = New OleDb.OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()

        ' Loads the description and replaces the part list with this course's parts from
        ' P_Course_Part, then refills the grid.
        If Trim(cmbCourseCode.Text) <> "" Then
            txtCourseDescription.Text = GetCourseDescToCourseCode(cmbCourseCode.Text)

            ' CMd For Find Part
            Cmd = New OleDb.OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", cn)
            Cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            Rd = Cmd.ExecuteReader
            cmbPart.Items.Clear()

            While Rd.Read
                cmbPart.Items.Add(Trim(Rd.GetString(0)))
            End While
            FillGrid()
        End If
        cn.Close()
    End Sub

    Private Sub cmbPart_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPart.SelectedValueChanged
        If Trim(cmbPart.Text) = "" Then Exit Sub
        FillGrid()
    End Sub

    Private Sub cmbEnrollmentType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEnrollmentType.SelectedValueChanged
        ' Gender, category and enrollment-type changes refill the grid only once an installment
        ' number is present.
        If Trim(txtInstNo.Text) = "" Then Exit Sub
        FillGrid()

    End Sub

    Private Sub txtInstNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInstNo.KeyPress
        Dim KEYASCII As Short = Asc(e.KeyChar)
        ' GetDigit runs in Mode.Unsignedint; a KEYASCII returned as 0 swallows the key.
        GetDigit(txtInstNo.Text, KEYASCII, Mode.Unsignedint)
        e.KeyChar = Chr(KEYASCII)
        If KEYASCII = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtInstNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInstNo.LostFocus
        If Trim(txtInstNo.Text) = "" Then Exit Sub
        ' FillGrid runs first so that ByteOperation already says whether this exact installment
        ' exists.
        FillGrid()

        If ByteOperation = GC__ADDNEW Then
            Dim Cmd As OleDb.OleDbCommand
            Dim Rd As OleDb.OleDbDataReader
            Dim Cn As Object = New OleDb.OleDbConnection
            Cn.ConnectionString = ConString
            Cn.Open()

            ' For a new installment, the date and description are prefilled from any P_Installment
            ' row of this session with the same number, whatever its voucher, course, part,
            ' gender, category or enrollment type. The first row read wins; with none, the fields
            ' keep their values.
            Cmd = New OleDb.OleDbCommand("Select InstallmentDate,Inst_Description From P_Installment Where SessionCode=" & txtSessionCode.Text & " And Installment_No=? ", Cn)
            Cmd.Parameters.Add(New OleDb.OleDbParameter("@Installment_No", Trim(txtInstNo.Text)))
            Rd = Cmd.ExecuteReader
            If Rd.Read Then
                dtInstDate.Value = Rd.GetDateTime(0)
                txtInstDesc.Text = Trim(Rd.GetString(1))
            End If
            Cn.Close()
        End If
    End Sub

    Private Sub cmbGender_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGender.SelectedValueChanged
        If Trim(txtInstNo.Text) = "" Then Exit Sub
        FillGrid()
    End Sub

    Private Sub cmbCategory_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCategory.SelectedValueChanged
        If Trim(txtInstNo.Text) = "" Then Exit Sub
        FillGrid()
    End Sub

    Private Sub ExitPoint()
        ' With the number blank, txtInstNo_LostFocus returns at once when focus leaves during
        ' closing.
        txtInstNo.Text = ""
        txtInstNo.Focus()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Checks permission and required fields, blocks deletion of installments already used in fee
    ''' vouchers, confirms, then writes or deletes in one transaction.
    ''' </summary>
    Private Sub SaveData()
        ' Each check tests only the flag for the current mode, so a DISPLAY mode passes all three.
        If Perm.AddNew <> "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new installment.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Modify <> "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify installment.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Delete <> "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete installment.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim Cmd As OleDb.OleDbCommand
        Dim Rd As OleDb.OleDbDataReader
        Dim Cn As Object = New OleDb.OleDbConnection
        Cn.ConnectionString = ConString
        Cn.Open()
        ' Each blank required field stops the save. The connection opened above is closed before
        ' every early exit.
        If Trim(cmbVoucher.Text) = "" Then
            MsgBox("Voucher Type Should Not Be Blank", MsgBoxStyle.Critical)
            cmbVoucher.Focus()
            Cn.Close()
            Exit Sub
        End If
        If Trim(cmbCourseCode.Text) = "" Then
            MsgBox("Course Code Should Not Be Blank", MsgBoxStyle.Critical)
            cmbCourseCode.Focus()
            Cn.Close()
            Exit Sub
        End If
        If Trim(cmbPart.Text) = "" Then
            MsgBox("Course Part Should Not Be Blank", MsgBoxStyle.Critical)
            cmbPart.Focus()
            Cn.Close()
            Exit Sub
        End If
        If Trim(txtInstNo.Text) = "" Then
            MsgBox("Installment No Should Not Be Blank", MsgBoxStyle.Critical)
            txtInstNo.Focus()
            Cn.Close()
            Exit Sub
        End If
        If Trim(txtInstDesc.Text) = "" Then
            MsgBox("Installment Description Should Not Be Blank", MsgBoxStyle.Critical)
            txtInstDesc.Focus()
            Cn.Close()
            Exit Sub
        End If

        ' The part sequence and voucher type code are looked up once and concatenated into every
        ' statement below.
        Dim mPartSeqNo As Byte = GetPartSeqNo(Trim(cmbCourseCode.Text), Trim(cmbPart.Text))

        Dim mVoucherTypeCode As Byte = GetVoucherTypeCodeToName(cmbVoucher.Text)

        If ByteOperation = GC__DELETE Then
            ' Deletion is refused if any P_FeeVoucher row exists for this session, voucher type,
            ' course, part and installment number. Gender, category and enrollment type are not in
            ' this test, so a voucher under any of them blocks it.
            Cmd = New OleDb.OleDbCommand("Select * From P_FeeVoucher Where SessionCode=" & Trim(txtSessionCode.Text) & " And P_FeeVoucher.V_Type=" & mVoucherTypeCode & " And  CourseCode=? And Part_Seq_No=" & mPartSeqNo & " And Installment_No=? ", Cn)
            Cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            Cmd.Parameters.Add(New OleDb.OleDbParameter("@Installment_No", Trim(txtInstNo.Text)))
            Rd = Cmd.ExecuteReader
            If Rd.Read Then
                MsgBox("Deletion Ristricted...! There are some transactions on this fee head in the selected voucher....", MsgBoxStyle.Critical)
                Cn.Close()
                Exit Sub
            End If
            Cmd = Nothing
            Rd = Nothing
        End If

        ' The save or delete goes ahead only when ShowQuit leaves MYQUIT = YES.
        ShowQuit(ByteOperation)
        ' A declined confirmation closes the connection here and skips all writes.
        If MYQUIT <> YES Then Cn.Close()
        If MYQUIT = YES Then
            Dim Trans As OleDb.OleDbTransaction
            ' Every command below is enlisted in this transaction, so a failure undoes the deletes
            ' as well as the inserts.
            Trans = Cn.BeginTransaction
            Try
                ' Add and modify share one path: existing rows for the full key are deleted and
                ' fresh ones inserted. Modifying therefore replaces all amounts, and a fee head
                ' blanked in the grid loses its row.
                If ByteOperation = GC__ADDNEW Or ByteOperation = GC__MODIFY Then
                    'delete the installment from p_installment
                    Cmd = New OleDb.OleDbCommand("Delete From P_Installment Where SessionCode=" & txtSessionCode.Text & " And V_Type=" & mVoucherTypeCode & " And CourseCode=? And Part_Seq_No=" & mPartSeqNo & " And Installment_No=? And Gender=? And Category=? And EnrollType=?", Cn)
                    ' OleDb binds each ? by position in the order parameters are added and ignores
                    ' their names. The order must follow the placeholders in the SQL text.
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@Installment_No", Trim(txtInstNo.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@Gender", Trim(cmbGender.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@Category", Trim(cmbCategory.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@EnrollType", Trim(cmbEnrollmentType.Text)))
                    Cmd.Transaction = Trans
                    Cmd.ExecuteNonQuery()
                    Cmd = Nothing

                    Cmd = New OleDb.OleDbCommand("Delete From P_AmountInFH Where SessionCode=" & txtSessionCode.Text & " And V_Type=" & mVoucherTypeCode & " And CourseCode=? And Part_Seq_No=" & mPartSeqNo & " And Installment_No=? And Gender=? And Category=? And EnrollType=?", Cn)
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@Installment_No", Trim(txtInstNo.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@Gender", Trim(cmbGender.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@Category", Trim(cmbCategory.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@EnrollType", Trim(cmbEnrollmentType.Text)))

                    Cmd.Transaction = Trans
                    Cmd.ExecuteNonQuery()
                    Cmd = Nothing

                    'update info into p_installment
                    Cmd = New OleDb.OleDbCommand("Insert Into P_Installment (SessionCode,V_Type,CourseCode,Part_Seq_No,Gender,Category,EnrollType,Installment_No,InstallmentDate,Inst_Description) Values(" & Trim(txtSessionCode.Text) & "," & mVoucherTypeCode & ",?," & mPartSeqNo & ",?,?,?,?," & MakeDateConstForUpdt(dtInstDate.Value, G__DATABASE_ENV) & ",?)", Cn)
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@Gender", Trim(cmbGender.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@Category", Trim(cmbCategory.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@EnrollType", Trim(cmbEnrollmentType.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@Installment_No", Trim(txtInstNo.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@Inst_Description", Trim(txtInstDesc.Text)))

                    Cmd.Transaction = Trans
                    Cmd.ExecuteNonQuery()
                    Cmd = Nothing

                    Dim mCount As Integer
                    ' One P_AmountInFH row per grid row with a non-blank amount, taking FH_Code
                    ' from hidden column 1. Example: amounts "1500" and "" insert only the first
                    ' row, with 1500. Val stops at the first non-numeric character, so "12.5x"
                    ' stores 12.5.
                    For mCount = 1 To Grid.Rows - 1
                        If Trim(Grid.TextMatrix(mCount, 6)) <> "" Then

                            Cmd = New OleDb.OleDbCommand("Insert Into P_AmountInFH (SessionCode,V_Type,FH_Code,CourseCode,Part_Seq_No,Installment_No,Amt_Charges,Gender,Category,EnrollType) Values(" & Trim(txtSessionCode.Text) & "," & mVoucherTypeCode & ",?,?," & mPartSeqNo & ",?,?,?,?,?)", Cn)
                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@FH_Code", Trim(Grid.TextMatrix(mCount, 1))))
                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@Installment_No", Trim(txtInstNo.Text)))
                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@Amt_Charges", IIf(Trim(Grid.TextMatrix(mCount, 6)) = "", 0, Val(Grid.TextMatrix(mCount, 6)))))
                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@Gender", Trim(cmbGender.Text)))
                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@Category", Trim(cmbCategory.Text)))
                            Cmd.Parameters.Add(New OleDb.OleDbParameter("@EnrollType", Trim(cmbEnrollmentType.Text)))
                            Cmd.Transaction = Trans
                            Cmd.ExecuteNonQuery()
                            Cmd = Nothing
                        End If
                    Next

                ElseIf ByteOperation = GC__DELETE Then

                    ' Amount rows are removed before their installment header row.
                    Cmd = New OleDb.OleDbCommand("Delete From P_AmountInFH Where SessionCode=" & txtSessionCode.Text & " And V_Type=" & mVoucherTypeCode & " And CourseCode=? And Part_Seq_No=" & mPartSeqNo & " And Installment_No=? And Gender=? And Category=? And EnrollType=?", Cn)
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@Installment_No", Trim(txtInstNo.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@Gender", Trim(cmbGender.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@Category", Trim(cmbCategory.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@EnrollType", Trim(cmbEnrollmentType.Text)))
                    Cmd.Transaction = Trans
                    Cmd.ExecuteNonQuery()
                    Cmd = Nothing

                    Cmd = New OleDb.OleDbCommand("Delete From P_Installment Where SessionCode=" & txtSessionCode.Text & " And V_Type=" & mVoucherTypeCode & " And CourseCode=? And Part_Seq_No=" & mPartSeqNo & " And Installment_No=? And Gender=? And Category=? And EnrollType=?", Cn)
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@Installment_No", Trim(txtInstNo.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@Gender", Trim(cmbGender.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@Category", Trim(cmbCategory.Text)))
                    Cmd.Parameters.Add(New OleDb.OleDbParameter("@EnrollType", Trim(cmbEnrollmentType.Text)))
                    Cmd.Transaction = Trans
                    Cmd.ExecuteNonQuery()
                    Cmd = Nothing
                End If

                ' All statements commit together; the connection closes only after the commit.
                Trans.Commit()
                Cn.Close()


            Catch ex As Exception
                ' Shows the provider message, rolls back and leaves the form as it was, so the
                ' user can retry.
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                Trans.Rollback()
                Cn.Close()
                Exit Sub
            End Try

            ' After an add, the number and description are cleared and the grid refilled, ready
            ' for the next installment. After a modify, the entries stay.
            If ByteOperation = GC__ADDNEW Then
                txtInstNo.Text = ""
                txtInstDesc.Text = ""
                FillGrid()
                txtInstNo.Focus()
            ElseIf ByteOperation = GC__MODIFY Then
                txtInstNo.Focus()
            ElseIf ByteOperation = GC__DELETE Then
                ' After a delete, this form closes and GC__ADDNEW is passed to
                ' ModuleLinkLibrary.ShowInstallmentSettingForm.
                Me.Close()
                ModuleLinkLibrary.ShowInstallmentSettingForm(GC__ADDNEW)
            End If

        ElseIf ByteOperation = GC__DELETE Then
            ' A declined delete puts the mode back to MODIFY.
            ByteOperation = GC__MODIFY
        End If
    End Sub

    ''' <summary>
    ''' Adds Val of every non-blank column-6 cell from row 1 to Grid.Rows - 1. Example: "100", ""
    ''' and "250.50" give 350.5, passed to FormatNum with 2.
    ''' </summary>
    Private Sub TotAmount()
        Dim Sum As Double
        Dim mCount As Integer = 1
        lblSum.Text = ""
        While mCount < Grid.Rows
            If Trim(Grid.TextMatrix(mCount, 6)) <> "" Then
                Sum = Sum + Val(Grid.TextMatrix(mCount, 6))
            End If
            mCount = mCount + 1
        End While
        lblSum.Text = FormatNum(Sum, 2)
    End Sub

    ''' <summary>
    ''' Reloads the installment-number list, loads the chosen installment and sets the mode,
    ''' rebuilds the fee-head rows and fills their stored amounts. It then totals them.
    ''' </summary>
    Private Sub FillGrid()
        Dim mPartSeqNo As Byte
        Dim Cmd As OleDb.OleDbCommand
        Dim Rd As OleDb.OleDbDataReader
        Dim Cn As Object = New OleDb.OleDbConnection
        Cn.ConnectionString = ConString
        Cn.Open()

        ' The installment-number list is refreshed only when voucher, course and part are all
        ' chosen, keyed also by gender, category and enrollment type.
        If Trim(cmbVoucher.Text) <> "" And Trim(cmbCourseCode.Text) <> "" And Trim(cmbPart.Text) <> "" Then
            'fetch installment no in combobox
            Cmd = New OleDb.OleDbCommand("Select Installment_No From P_Installment Where SessionCode=" & txtSessionCode.Text & " And V_Type=" & GetVoucherTypeCodeToName(cmbVoucher.Text) & " And CourseCode=? And Part_Seq_No=" & GetPartSeqNo(Trim(cmbCourseCode.Text), Trim(cmbPart.Text)) & " And Gender=? And Category=? And EnrollType=?", Cn)

            Cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            Cmd.Parameters.Add(New OleDb.OleDbParameter("@Gender", Trim(cmbGender.Text)))
            Cmd.Parameters.Add(New OleDb.OleDbParameter("@Category", Trim(cmbCategory.Text)))
            Cmd.Parameters.Add(New OleDb.OleDbParameter("@EnrollType", Trim(cmbEnrollmentType.Text)))
            Rd = Cmd.ExecuteReader
            txtInstNo.Items.Clear()
            While Rd.Read
                ' Installment_No is read as a byte.
                txtInstNo.Items.Add(Rd.GetByte(0))
            End While
            Cmd = Nothing
            Rd = Nothing
        End If

        ' Found means ALTER with the stored description and date. Not found means NEW, and the
        ' fields are cleared only when the form had been in MODIFY, so values typed for a new
        ' installment survive. This overrides a DISPLAY or DELETE mode too.
        If Trim(txtInstNo.Text) <> "" Then
            mPartSeqNo = GetPartSeqNo(Trim(cmbCourseCode.Text), Trim(cmbPart.Text))

            Cmd = New OleDb.OleDbCommand("Select Inst_Description,InstallmentDate From P_Installment Where SessionCode=" & txtSessionCode.Text & " And V_Type=" & GetVoucherTypeCodeToName(cmbVoucher.Text) & " And CourseCode=? And Part_Seq_No=" & mPartSeqNo & " And Installment_No=? And Gender=? And Category=? And EnrollType=?", Cn)

            Cmd.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            Cmd.Parameters.Add(New OleDb.OleDbParameter("@Installment_No", Trim(txtInstNo.Text)))
            Cmd.Parameters.Add(New OleDb.OleDbParameter("@Gender", Trim(cmbGender.Text)))
            Cmd.Parameters.Add(New OleDb.OleDbParameter("@Category", Trim(cmbCategory.Text)))
            Cmd.Parameters.Add(New OleDb.OleDbParameter("@EnrollType", Trim(cmbEnrollmentType.Text)))
            Rd = Cmd.ExecuteReader
            If Rd.Read Then
                txtInstDesc.Text = Rd.GetString(0)
                dtInstDate.Text = Format(Rd.GetDateTime(1), "dd-MMM-yyyy")
                ByteOperation = GC__MODIFY
                txtOperation.Text = "ALTER"
            Else
                If ByteOperation = GC__MODIFY Then
                    txtInstDesc.Text = ""
                    dtInstDate.ResetText()
                End If
                ByteOperation = GC__ADDNEW
                txtOperation.Text = "NEW"
            End If
            Cmd = Nothing
            Rd = Nothing
        End If

        ' A returned session code of 0 stops here: the message is shown and the form closes.
        ' Otherwise the fee-head layout is read from P_FH_InVoucher for the session code returned.
        Dim mSessionCode As Byte = FindSessionOfLastSetingOfFeeReceipt(txtSessionCode.Text, GetVoucherTypeCodeToName(cmbVoucher.Text))

        If mSessionCode = 0 Then
            MsgBox("Fee Heads On Fee Receipt Have Been Not Set For The Session. First Set It From Menu Fee Setting->Set FH In Receipt.", MsgBoxStyle.Information)
            Cn.Close()
            Me.Close()
            Exit Sub
        End If

        Cmd = New OleDb.OleDbCommand("Select Sequence_No,FH_Code From P_FH_InVoucher Where V_Type=" & GetVoucherTypeCodeToName(cmbVoucher.Text) & " And SessionCode=" & mSessionCode & " Order By Sequence_No ", Cn)
        Rd = Cmd.ExecuteReader

        Dim mCount1 As Integer = 1
        ' FormatString sets the pipe-separated headings, leaving hidden columns blank. Rows
        ' restarts at 2, one header and one spare.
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
        ' Cleared so the first cell assignment below raises TextChanged, which fires only when the
        ' text differs.
        TxtTemp.Text = ""
        ' Column 0 is written directly. Columns 1 and 5 are filled by positioning the grid and
        ' assigning TxtTemp.Text, whose TextChanged handler copies it into Grid.TextMatrix(Row,
        ' Col). Each record adds a row, so a spare row always follows.
        While Rd.Read
            Grid.Col = 0
            Grid.Row = mCount1
            Grid.Text = Rd.GetByte(0)
            Grid.Col = 1
            Grid.Row = mCount1
            TxtTemp.Text = Rd.GetString(1)
            Grid.Col = 5
            Grid.Row = mCount1
            TxtTemp.Text = GetFH_DescToFH_Code(Rd.GetString(1))
            Grid.Rows = Grid.Rows + 1
            mCount1 = mCount1 + 1
        End While

        'fetch fee amount from installment table
        If Trim(cmbCourseCode.Text) <> "" And Trim(cmbPart.Text) <> "" And Trim(txtInstNo.Text) <> "" Then
            Dim mCount As Integer
            Dim mAmount As Double
            For mCount = 1 To Grid.Rows - 1
                Grid.Col = 6
                Grid.Row = mCount

                mAmount = GetFixedAmountOfCourse(txtSessionCode.Text, GetVoucherTypeCodeToName(cmbVoucher.Text), cmbCourseCode.Text, GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text), txtInstNo.Text, txtInstNo.Text, Grid.TextMatrix(mCount, 1), cmbGender.Text, cmbCategory.Text, cmbEnrollmentType.Text)

                ' A G__tmpIsRecordFoundStatus of 1 or 2 leaves the amount cell blank; otherwise
                ' the returned amount is shown.
                If G__tmpIsRecordFoundStatus = 1 Or G__tmpIsRecordFoundStatus = 2 Then
                    TxtTemp.Text = ""
                Else
                    TxtTemp.Text = mAmount
                End If
            Next
        End If

        ' Drops the spare row. Example: three fee heads grow Rows from 2 to 5, and this leaves 4,
        ' the header plus three.
        Grid.Rows = Grid.Rows - 1
        Grid.Col = 6
        Grid.Row = 1
        TotAmount()
        Cn.Close()
    End Sub

    ''' <summary>
    ''' Row 0 is the header, so the cursor stays on rows 1 and up. Changing Row raises
    ''' Grid_EnterCell, which moves TxtTemp.
    ''' </summary>
    Private Sub MoveUp()
        If Grid.Row > 1 Then
            Grid.Row = Grid.Row - 1
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Stops at the last data row, Grid.Rows - 1.
    ''' </summary>
    Private Sub MoveDown()
        If Grid.Row < Grid.Rows - 1 Then
            Grid.Row = Grid.Row + 1
            Exit Sub
        End If
    End Sub
    Private Sub SetText()
        ' Cell positions come in twips. Dividing by 15 converts them to pixels at 96 DPI, placing
        ' TxtTemp exactly over the current cell, offset by the grid's own position.
        TxtTemp.Top = Me.Grid.Top + (Me.Grid.CellTop / 15)
        TxtTemp.Left = Me.Grid.Left + (Me.Grid.CellLeft / 15)
        TxtTemp.Width = Me.Grid.CellWidth / 15
        TxtTemp.Height = Me.Grid.CellHeight / 15
        TxtTemp.BringToFront()
    End Sub

    Private Sub Grid_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid.EnterCell
        ' Only column 6, the amount, is editable. Names and hidden codes are shown read-only.
        If Grid.Col < 6 Then
            TxtTemp.ReadOnly = True
        Else
            TxtTemp.ReadOnly = False
        End If
        Call SetText()
        If Grid.Col <= 5 Then
            TxtTemp.TextAlign = HorizontalAlignment.Left
        Else
            TxtTemp.TextAlign = HorizontalAlignment.Right
        End If
        ' Loading the cell text raises TextChanged, which writes the same value back and
        ' re-totals.
        TxtTemp.Text = Grid.TextMatrix(Grid.Row, Grid.Col)
    End Sub

    Private Sub TxtTemp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTemp.TextChanged
        ' Every edit is copied straight into the cell; SaveData and TotAmount read the grid cells,
        ' not TxtTemp.
        Grid.TextMatrix(Grid.Row, Grid.Col) = TxtTemp.Text
        TotAmount()
    End Sub

    Private Sub TxtTemp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTemp.KeyPress
        Dim KEYASCII As Short = Asc(e.KeyChar)

        ' Escape is passed through without filtering.
        If KEYASCII = Keys.Escape Then
            Exit Sub
        End If
        ' Numeric filtering with Mode.SignedFloat applies only to the amount column outside
        ' DISPLAY mode.
        If Grid.Col = 6 And ByteOperation <> GC__DISPLAY Then
            GetDigit(TxtTemp.Text, KEYASCII, Mode.SignedFloat)
        End If
        e.KeyChar = Chr(KEYASCII)
        If KEYASCII = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtTemp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTemp.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000
        ' Enter on the last row saves. Enter elsewhere acts like Down, and Up and Down are bounded
        ' by MoveUp and MoveDown.
        If KeyCode = vbKeyReturn And Grid.Row = Grid.Rows - 1 Then
            SaveData()
        ElseIf KeyCode = vbKeyUp Then
            MoveUp()
        ElseIf KeyCode = vbKeyDown Then
            MoveDown()
        ElseIf KeyCode = vbKeyReturn Then
            MoveDown()
        End If
    End Sub
End Class
