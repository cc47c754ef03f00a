''' <summary>
''' Maintains per-subject fixed charges for one fee head within a session, voucher type, course,
''' part and installment, using Gender, Category and enrollment type as further keys. Picking a
''' voucher, course and part loads the fee heads and installment numbers. FillGrid then lists the
''' part's subjects with their saved amounts and switches the form between NEW and ALTER depending
''' on whether rows already exist for the key. The grid is edited through the overlaid TxtTemp box,
''' whose TextChanged handler writes every change into the current cell. SaveData checks permissions
''' and required fields, then replaces or deletes the rows in one transaction.
''' </summary>
Public Class frmChargesOnSubject
    ''' <summary>
    ''' The mode the form opens in. Load uses it to set the label; FillGrid, the Ctrl+D shortcut and
    ''' SaveData change it later, so it tracks the current state rather than the caller's request.
    ''' </summary>
    Public ByteOperation As Byte
    ''' <summary>
    ''' Permission flags for this screen. SaveData allows an operation only when the matching
    ''' AddNew, Modify or Delete flag is "Y".
    ''' </summary>
    Dim Perm As New PermissionOnCCC(440)

    Private Sub frmChargesOnSubject_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MdiParent = MDIParent1

        Dim ConInc As New OleDb.OleDbConnection
        ConInc.ConnectionString = ConString
        ConInc.Open()

        ' Only labels the starting mode. The real ADD/MODIFY choice is made again by FillGrid once
        ' an installment is chosen.
        If ByteOperation = Operation.ADD Then
            txtOperation.Text = "NEW"
        ElseIf ByteOperation = Operation.MODIFY Then
            txtOperation.Text = "ALTER"
        ElseIf ByteOperation = Operation.DELETE Then
            txtOperation.Text = "DELETE"
        Else
            txtOperation.Text = "DISPLAY"
        End If

        ' Columns 0–4 get zero width, which hides them; column 2 still holds the subject code that
        ' SaveData and FillGrid read back. Only the subject name (5) and the amount (6) are
        ' visible.
        Grid.Rows = 2
        Grid.set_ColWidth(0, 0)
        Grid.set_ColWidth(1, 0)
        Grid.set_ColWidth(2, 0)
        Grid.set_ColWidth(3, 0)
        Grid.set_ColWidth(4, 0)
        Grid.set_ColWidth(5, 5900)
        Grid.set_ColWidth(6, 2000)

        Grid.Col = 6
        Grid.Row = 1


        txtSessionCode.Text = G__CUR_SESSIONCODE
        txtSessionDescription.Text = G__CUR_SESSIONDESC

        ' Voucher types are limited to codes above 100 and up to 102 in the REC category. The
        ' names shown here are later turned back into codes with GetVoucherTypeCodeToName.
        Dim CmdInc As New OleDb.OleDbCommand("Select VoucherTypeName From tblVoucherType Where VoucherTypeCode>100 And VoucherTypeCode<=102 And VoucherCategory='REC'", ConInc)
        Dim DrInc As OleDb.OleDbDataReader = CmdInc.ExecuteReader
        cmbVoucher.Items.Clear()
        Do While DrInc.Read
            cmbVoucher.Items.Add(Trim(DrInc.GetString(0)))
        Loop
        CmdInc = Nothing
        DrInc = Nothing


        CmdInc = New OleDb.OleDbCommand("Select CategoryName From P_Category Where Active='Y'", ConInc)
        DrInc = CmdInc.ExecuteReader
        cmbCategory.Items.Clear()
        Do While DrInc.Read
            cmbCategory.Items.Add(Trim(DrInc.GetString(0)))
        Loop
        CmdInc = Nothing
        DrInc = Nothing

        ' Course codes starting with "##" are listed even when inactive. FillGrid treats two of
        ' them specially.
        CmdInc = New OleDb.OleDbCommand("Select CourseCode From P_Course Where Active='Y' or left(CourseCode,2)='##'", ConInc)
        DrInc = CmdInc.ExecuteReader
        cmbCourseCode.Items.Clear()
        Do While DrInc.Read
            cmbCourseCode.Items.Add(Trim(DrInc.GetString(0)))
        Loop
        cmbCourseCode.Focus()
        CmdInc = Nothing
        DrInc = Nothing

        ' Defaults the enrollment type so the key used by FillGrid and SaveData is never blank on
        ' a fresh form.
        cmbEnrollmentType.Text = "Regular"

        ConInc.Close()

    End Sub

    ''' <summary>
    ''' Escape closes the form. Enter acts like Tab, except in TxtTemp, where TxtTemp_KeyDown uses
    ''' Enter to move down the grid or to save.
    ''' </summary>
    Private Sub frmChargesOnSubject_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim SendKey As Short

        SendKey = Asc(e.KeyChar)

        If SendKey = vbKeyEscape Then
            Call ExitPoint()
        ElseIf SendKey = vbKeyReturn And Not Me.ActiveControl.Name = TxtTemp.Name Then
            SendKeys.Send("{TAB}")
        End If

        ' Puts the key back unchanged; a zero code would swallow the keystroke.
        e.KeyChar = Chr(SendKey)
        If SendKey = 0 Then
            e.Handled = True
        End If
    End Sub


    Private Sub frmChargesOnSubject_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = e.KeyCode
        ' Dividing KeyData by &H10000 keeps only the modifier bits, so 2 means Ctrl alone
        ' (Keys.Control is &H20000). Ctrl+Shift+S gives 3 and is ignored.
        Dim Shift As Short = e.KeyData \ &H10000

        If KeyCode = Keys.S And Shift = 2 Then
            Call SaveData()
        ElseIf KeyCode = Keys.D And Shift = 2 And (ByteOperation <> Operation.ADD) Then
            ByteOperation = Operation.DELETE
            txtOperation.Text = "DELETE"
            Call SaveData()
            If ByteOperation = Operation.DELETE Then ByteOperation = Operation.MODIFY
        End If
    End Sub

    ''' <summary>
    ''' A new voucher type changes both the fee heads and the installment numbers on offer.
    ''' FillInstallmentNo runs even when the voucher is blank, so the installment list gets cleared.
    ''' </summary>
    Private Sub cmbVoucher_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVoucher.SelectedValueChanged
        If cmbVoucher.Text <> "" Then
            Call FillHeads()
        End If
        Call FillInstallmentNo()
    End Sub

    ''' <summary>
    ''' A new course reloads its parts, the subject grid and the installment list. The parts list is
    ''' cleared only when a course is chosen, so an emptied course code leaves the old parts in
    ''' place.
    ''' </summary>
    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim ConInc As New OleDb.OleDbConnection
        ConInc.ConnectionString = ConString
        ConInc.Open()

        If Trim(cmbCourseCode.Text) <> "" Then
            txtCourseDescription.Text = GetCourseDescToCourseCode(cmbCourseCode.Text)

            Dim CmdInc As New OleDb.OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", ConInc)
            CmdInc.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))

            Dim DrInc As OleDb.OleDbDataReader = CmdInc.ExecuteReader
            cmbPart.Items.Clear()
            Do While DrInc.Read
                cmbPart.Items.Add(Trim(DrInc.GetString(0)))
            Loop

            Call FillGrid()
        End If

        ConInc.Close()

        Call FillInstallmentNo()
    End Sub


    Private Sub cmbPart_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPart.SelectedValueChanged
        If Trim(cmbPart.Text) <> "" Then
            Call FillGrid()
        End If
        Call FillInstallmentNo()
    End Sub

    ''' <summary>
    ''' Changing the installment number is what decides NEW versus ALTER, through FillGrid.
    ''' </summary>
    Private Sub txtInstNo_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInstNo.SelectedValueChanged
        If Trim(txtInstNo.Text) <> "" Then
            Call FillGrid()
        End If
    End Sub

    Private Sub cmbFHCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFHCode.SelectedValueChanged


        If Trim(cmbFHCode.Text) <> "" Then
            txtFHName.Text = GetFH_DescToFH_Code(cmbFHCode.Text)
            Call FillGrid()
        End If
    End Sub

    ''' <summary>
    ''' Gender, category and enrollment type are part of the saved key. They only refresh the grid
    ''' once an installment number exists, since FillGrid needs it to look up amounts.
    ''' </summary>
    Private Sub cmbGender_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGender.SelectedValueChanged
        If Trim(txtInstNo.Text) <> "" Then
            Call FillGrid()
        End If
    End Sub

    Private Sub cmbCategory_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCategory.SelectedValueChanged
        If Trim(txtInstNo.Text) <> "" Then
            Call FillGrid()
        End If
    End Sub

    Private Sub cmbEnrollmentType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEnrollmentType.SelectedValueChanged
        If Trim(txtInstNo.Text) <> "" Then
            Call FillGrid()
        End If
    End Sub

    ''' <summary>
    ''' Clears the installment before closing.
    ''' </summary>
    Private Sub ExitPoint()
        txtInstNo.Text = Nothing
        txtInstNo.Focus()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Permission checks come first and need no database access. The blank-field checks that follow
    ''' close the connection before every early exit.
    ''' </summary>
    Private Sub SaveData()
        If (Perm.AddNew <> "Y" And ByteOperation = Operation.ADD) Then
            MsgBox("You are not authorised to add new installment.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If (Perm.Modify <> "Y" And ByteOperation = Operation.MODIFY) Then
            MsgBox("You are not authorised to modify installment.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If (Perm.Delete <> "Y" And ByteOperation = Operation.DELETE) Then
            MsgBox("You are not authorised to delete installment.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim ConInc As New OleDb.OleDbConnection
        ConInc.ConnectionString = ConString
        ConInc.Open()

        If Trim(cmbVoucher.Text) = "" Then
            MsgBox("Voucher Type Should Not Be Blank", MsgBoxStyle.Critical)
            cmbVoucher.Focus()
            ConInc.Close()
            Exit Sub
        End If

        If Trim(cmbCourseCode.Text) = "" Then
            MsgBox("Course Code Should Not Be Blank", MsgBoxStyle.Critical)
            cmbCourseCode.Focus()
            ConInc.Close()
            Exit Sub
        End If

        If Trim(cmbPart.Text) = "" Then
            MsgBox("Course Part Should Not Be Blank", MsgBoxStyle.Critical)
            cmbPart.Focus()
            ConInc.Close()
            Exit Sub
        End If


        If Trim(txtInstNo.Text) = "" Then
            MsgBox("Installment No Should Not Be Blank", MsgBoxStyle.Critical)
            txtInstNo.Focus()
            ConInc.Close()
            Exit Sub
        End If

        If Trim(cmbFHCode.Text) = "" Then
            MsgBox("Fee Head Code Should Not Be Blank", MsgBoxStyle.Critical)
            cmbFHCode.Focus()
            ConInc.Close()
            Exit Sub
        End If

        If Trim(cmbGender.Text) = "" Then
            MsgBox("Gender Should Not Be Blank", MsgBoxStyle.Critical)
            cmbGender.Focus()
            ConInc.Close()
            Exit Sub
        End If


        If Trim(cmbCategory.Text) = "" Then
            MsgBox("Category Code Should Not Be Blank", MsgBoxStyle.Critical)
            cmbCategory.Focus()
            ConInc.Close()
            Exit Sub
        End If

        ' Part and voucher type are stored by number, so the part name and voucher name are
        ' converted before any SQL is built.
        Dim PartSeqNo As Byte = GetPartSeqNo(Trim(cmbCourseCode.Text), Trim(cmbPart.Text))
        Dim VoucherType As Byte = GetVoucherTypeCodeToName(cmbVoucher.Text)
        ' A delete is refused when P_FeeVoucher already has any voucher for this session, voucher
        ' type, course, part and installment. The check does not look at fee head, gender or
        ' category.
        If ByteOperation = Operation.DELETE Then
            Dim CmdInc As New OleDb.OleDbCommand("Select * From P_FeeVoucher Where SessionCode=" & Trim(txtSessionCode.Text) & " And P_FeeVoucher.V_Type=" & VoucherType & " And  CourseCode=? And Part_Seq_No=" & PartSeqNo & " And Installment_No=" & txtInstNo.Text & " ", ConInc)
            CmdInc.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            Dim DrInc As OleDb.OleDbDataReader = CmdInc.ExecuteReader
            If DrInc.Read = True Then
                MsgBox("Deletion Ristricted...! There are some transactions on this fee head in the selected voucher....", MsgBoxStyle.Critical)
                ConInc.Close()
                Exit Sub
            Else
                CmdInc = Nothing
                DrInc = Nothing
            End If
        End If


        ' ShowQuit asks for confirmation for the current mode; its answer is read from MYQUIT.
        ShowQuit(ByteOperation)

        ' Nothing is written unless ShowQuit leaves MYQUIT at YES. A cancelled delete drops back to
        ' modify mode.
        If MYQUIT = YES Then

            Dim Transaction As OleDb.OleDbTransaction
            Transaction = ConInc.BeginTransaction()
            Try
                ' Save works as delete-then-insert. For example, with three subjects where only
                ' two have amounts, the existing rows for the full key are removed and two new
                ' rows are inserted. Clearing an amount in ALTER mode therefore removes that
                ' subject's row.
                If ByteOperation = Operation.ADD Or ByteOperation = Operation.MODIFY Then
                    Dim CmdInc As New OleDb.OleDbCommand("Delete From P_AmountOnSubject Where SessionCode=" & txtSessionCode.Text & " And V_Type=" & VoucherType & " And CourseCode=? And Part_Seq_No=" & PartSeqNo & " And Installment_No=" & txtInstNo.Text & " And Gender=? And Category=? And EnrollType=? And FH_Code=?", ConInc)
                    CmdInc.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    CmdInc.Parameters.Add(New OleDb.OleDbParameter("@Gender", Trim(cmbGender.Text)))
                    CmdInc.Parameters.Add(New OleDb.OleDbParameter("@Category", Trim(cmbCategory.Text)))
                    CmdInc.Parameters.Add(New OleDb.OleDbParameter("@EnrollType", Trim(cmbEnrollmentType.Text)))
                    CmdInc.Parameters.Add(New OleDb.OleDbParameter("@FH_Code", Trim(cmbFHCode.Text)))
                    CmdInc.Transaction = Transaction
                    CmdInc.ExecuteNonQuery()
                    CmdInc = Nothing

                    Dim i As Integer
                    For i = 1 To Grid.Rows - 1
                        ' Rows with a blank amount are skipped. The subject code comes from hidden
                        ' column 2 and the amount from column 6.
                        If Trim(Grid.get_TextMatrix(i, 6)) <> "" Then
                            CmdInc = New OleDb.OleDbCommand("Insert Into P_AmountOnSubject (SessionCode,V_Type,FH_Code,CourseCode,Part_Seq_No,Installment_No,Amt_Charges,Gender,Category,EnrollType,SubjectCode) Values(" & Trim(txtSessionCode.Text) & "," & VoucherType & ",?,?," & PartSeqNo & "," & txtInstNo.Text & ",?,?,?,?,?)", ConInc)
                            CmdInc.Parameters.Add(New OleDb.OleDbParameter("@FH_Code", Trim(cmbFHCode.Text)))
                            CmdInc.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                            CmdInc.Parameters.Add(New OleDb.OleDbParameter("@Amt_Charges", IIf(Trim(Grid.get_TextMatrix(i, 6)) = "", 0, Grid.get_TextMatrix(i, 6))))
                            CmdInc.Parameters.Add(New OleDb.OleDbParameter("@Gender", Trim(cmbGender.Text)))
                            CmdInc.Parameters.Add(New OleDb.OleDbParameter("@Category", Trim(cmbCategory.Text)))
                            CmdInc.Parameters.Add(New OleDb.OleDbParameter("@EnrollType", Trim(cmbEnrollmentType.Text)))
                            CmdInc.Parameters.Add(New OleDb.OleDbParameter("@SubjectCode", Trim(Grid.get_TextMatrix(i, 2))))
                            CmdInc.Transaction = Transaction
                            CmdInc.ExecuteNonQuery()
                            CmdInc = Nothing
                        End If
                    Next

                ElseIf ByteOperation = Operation.DELETE Then
                    Dim CmdInc As New OleDb.OleDbCommand("Delete From P_AmountOnSubject Where SessionCode=" & txtSessionCode.Text & " And V_Type=" & VoucherType & " And CourseCode=? And Part_Seq_No=" & PartSeqNo & " And Installment_No=" & txtInstNo.Text & " And Gender=? And Category=? And EnrollType=? And FH_Code=?", ConInc)
                    CmdInc.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
                    CmdInc.Parameters.Add(New OleDb.OleDbParameter("@Gender", Trim(cmbGender.Text)))
                    CmdInc.Parameters.Add(New OleDb.OleDbParameter("@Category", Trim(cmbCategory.Text)))
                    CmdInc.Parameters.Add(New OleDb.OleDbParameter("@EnrollType", Trim(cmbEnrollmentType.Text)))
                    CmdInc.Parameters.Add(New OleDb.OleDbParameter("@FH_Code", Trim(cmbFHCode.Text)))
                    CmdInc.Transaction = Transaction
                    CmdInc.ExecuteNonQuery()
                    CmdInc = Nothing
                End If

                ' Commit happens only after the delete and every insert succeed. On any error the
                ' catch rolls everything back, so a partial grid is never stored.
                Transaction.Commit()
                ConInc.Close()

            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                Transaction.Rollback()
                ConInc.Close()
            End Try

            ' After an add, the installment is cleared and FillGrid rebuilds the grid for the next
            ' entry. After a delete, the form closes and a new one opens in ADD mode.
            If ByteOperation = Operation.ADD Then
                txtInstNo.Text = Nothing
                Call FillGrid()
                txtInstNo.Focus()
            ElseIf ByteOperation = Operation.MODIFY Then
                txtInstNo.Focus()
            ElseIf ByteOperation = Operation.DELETE Then
                Me.Close()
                ShowChargeOnSubjectForm(Operation.ADD)
            End If
        ElseIf ByteOperation = Operation.DELETE Then
            ByteOperation = Operation.MODIFY
        End If
        ConInc.Close()
    End Sub


    ''' <summary>
    ''' Loads the fee heads set up for the chosen voucher type in this session, ordered by code, and
    ''' preselects the first one.
    ''' </summary>
    Private Sub FillHeads()
        Dim ConInc As New OleDb.OleDbConnection
        ConInc.ConnectionString = ConString
        ConInc.Open()

        Dim CmdInc As New OleDb.OleDbCommand("Select Sequence_No,FH_Code From P_FH_InVoucher Where V_Type=" & GetVoucherTypeCodeToName(cmbVoucher.Text) & " And SessionCode=" & txtSessionCode.Text & " Order By FH_Code ", ConInc)
        Dim DrInc As OleDb.OleDbDataReader = CmdInc.ExecuteReader
        cmbFHCode.Items.Clear()
        Do While DrInc.Read
            cmbFHCode.Items.Add(Trim(DrInc.GetString(1)))
        Loop
        CmdInc = Nothing
        DrInc = Nothing

        If cmbFHCode.Items.Count > 0 Then
            cmbFHCode.Text = cmbFHCode.Items.Item(0)
        End If
        ConInc.Close()
    End Sub

    ''' <summary>
    ''' Installment numbers come from P_Installment and need a voucher, course and part. Otherwise
    ''' the list stays empty and the text is left as it was. The first number found is preselected.
    ''' </summary>
    Private Sub FillInstallmentNo()
        Dim ConInc As New OleDb.OleDbConnection
        ConInc.ConnectionString = ConString
        ConInc.Open()

        txtInstNo.Items.Clear()

        If Trim(cmbVoucher.Text) <> "" And Trim(cmbCourseCode.Text) <> "" And Trim(cmbPart.Text) <> "" Then
            Dim CmdInc As New OleDb.OleDbCommand("Select Distinct Installment_No From P_Installment Where SessionCode=" & txtSessionCode.Text & " And V_Type=" & GetVoucherTypeCodeToName(cmbVoucher.Text) & " And CourseCode=? And Part_Seq_No=" & GetPartSeqNo(Trim(cmbCourseCode.Text), Trim(cmbPart.Text)) & " ", ConInc)
            CmdInc.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            Dim DrInc As OleDb.OleDbDataReader = CmdInc.ExecuteReader
            Do While DrInc.Read
                ' Installment_No is read as a single byte, so the column must hold values that fit
                ' a Byte.
                txtInstNo.Items.Add(DrInc.GetByte(0))
            Loop

            CmdInc = Nothing
            DrInc = Nothing
        End If

        If txtInstNo.Items.Count > 0 Then
            txtInstNo.Text = txtInstNo.Items.Item(0)
        End If

        ConInc.Close()
    End Sub


    ''' <summary>
    ''' Rebuilds the grid and also sets the form mode. If any P_AmountOnSubject row matches the full
    ''' key the form switches to ALTER/MODIFY, otherwise to NEW/ADD. This is why opening an existing
    ''' combination turns a save into a replace.
    ''' </summary>
    Private Sub FillGrid()
        Dim ConInc As New OleDb.OleDbConnection
        ConInc.ConnectionString = ConString
        ConInc.Open()

        If Trim(txtInstNo.Text) <> "" Then
            Dim PartSeqNo As Byte = GetPartSeqNo(Trim(cmbCourseCode.Text), Trim(cmbPart.Text))
            Dim CmdInc As New OleDb.OleDbCommand("Select Installment_No From P_AmountOnSubject Where SessionCode=" & txtSessionCode.Text & " And V_Type=" & GetVoucherTypeCodeToName(cmbVoucher.Text) & " And CourseCode=? And Part_Seq_No=" & PartSeqNo & " And Installment_No=" & txtInstNo.Text & " And Gender=? And Category=? And EnrollType=? And FH_Code=?", ConInc)
            CmdInc.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            CmdInc.Parameters.Add(New OleDb.OleDbParameter("@Gender", Trim(cmbGender.Text)))
            CmdInc.Parameters.Add(New OleDb.OleDbParameter("@Category", Trim(cmbCategory.Text)))
            CmdInc.Parameters.Add(New OleDb.OleDbParameter("@EnrollType", Trim(cmbEnrollmentType.Text)))
            CmdInc.Parameters.Add(New OleDb.OleDbParameter("@FH_Code", Trim(cmbFHCode.Text)))
            Dim DrInc As OleDb.OleDbDataReader = CmdInc.ExecuteReader
            If DrInc.Read Then
                ByteOperation = Operation.MODIFY
                txtOperation.Text = "ALTER"
            Else
                ByteOperation = Operation.ADD
                txtOperation.Text = "NEW"
            End If
        End If

        Dim CmdInc1 As OleDb.OleDbCommand
        ' For the two special "##" course codes, inactive subjects are listed too; other courses
        ' show only subjects flagged IsActive='Y'.
        If Trim(cmbCourseCode.Text) = "##Voca##" Or Trim(cmbCourseCode.Text) = "##CoCu##" Then
            CmdInc1 = New OleDb.OleDbCommand("Select SubjectCode,SubjectName From P_Course_Subject Where CourseCode=? And Part_Seq_No=? ", ConInc)
        Else
            CmdInc1 = New OleDb.OleDbCommand("Select SubjectCode,SubjectName From P_Course_Subject Where CourseCode=? And Part_Seq_No=? And IsActive='Y'", ConInc)
        End If
        CmdInc1.Parameters.Add(New OleDb.OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
        CmdInc1.Parameters.Add(New OleDb.OleDbParameter("@Part_Seq_No", GetPartSeqNo(Trim(cmbCourseCode.Text), Trim(cmbPart.Text))))

        Dim DrInc1 As OleDb.OleDbDataReader = CmdInc1.ExecuteReader

        Dim i As Integer
        i = 1
        ' Clear and FormatString reset the headers, so the column widths from Load are set again
        ' here.
        Grid.Clear()
        Grid.FormatString = "||SubjectCode|||Subject|Fixed Amount"
        Grid.Rows = 2
        Grid.set_ColWidth(0, 0)
        Grid.set_ColWidth(1, 0)
        Grid.set_ColWidth(2, 0)
        Grid.set_ColWidth(3, 0)
        Grid.set_ColWidth(4, 0)
        Grid.set_ColWidth(5, 5900)
        Grid.set_ColWidth(6, 2000)

        TxtTemp.Text = ""

        ' Cells are filled by moving Grid.Row/Col and then assigning TxtTemp.Text, which
        ' TxtTemp_TextChanged copies into that cell. Each record adds a row ahead of time, which
        ' leaves one empty row at the end.
        Do While DrInc1.Read
            Grid.Col = 2
            Grid.Row = i
            TxtTemp.Text = DrInc1.GetString(0)

            Grid.Col = 5
            Grid.Row = i
            TxtTemp.Text = DrInc1.GetString(1)

            Grid.Rows = Grid.Rows + 1
            i = i + 1
        Loop


        'Filling Also For Modifications
        If Trim(cmbCourseCode.Text) <> "" And Trim(cmbPart.Text) <> "" And Trim(txtInstNo.Text) <> "" Then
            Dim Row As Integer
            For Row = 1 To Grid.Rows - 1
                Dim Amt As Double

                Grid.Col = 6
                Grid.Row = Row
                Amt = GetFixedAmountOnSubject(txtSessionCode.Text, GetVoucherTypeCodeToName(cmbVoucher.Text), cmbCourseCode.Text, GetPartSeqNo(cmbCourseCode.Text, cmbPart.Text), txtInstNo.Text, txtInstNo.Text, cmbFHCode.Text, cmbGender.Text, cmbCategory.Text, cmbEnrollmentType.Text, Grid.get_TextMatrix(Row, 2))
                ' When GetFixedAmountOnSubject leaves G__tmpIsRecordFoundStatus at 1 or 2, the
                ' cell is left blank instead of showing the returned amount.
                If G__tmpIsRecordFoundStatus = 1 Or G__tmpIsRecordFoundStatus = 2 Then
                    TxtTemp.Text = ""
                Else
                    TxtTemp.Text = Amt
                End If
            Next
        End If


        ' Removes the spare row added by the last pass of the loop. With three subjects, Rows goes
        ' from 2 up to 5 and is cut back to 4 (header plus three). With no subjects it ends at 1,
        ' the header only.
        Grid.Rows = Grid.Rows - 1

        Grid.Col = 6
        ' Returns to the first data row only when the current row is past the header.
        If Grid.Row > 0 Then
            Grid.Row = 1
        End If

        ConInc.Close()
    End Sub

    ''' <summary>
    ''' Keeps the current row within the data rows 1 to Rows-1 so the header row is never entered.
    ''' </summary>
    Private Sub MoveUp()
        If Grid.Row > 1 Then
            Grid.Row = Grid.Row - 1
        End If
    End Sub
    Private Sub MoveDown()
        If Grid.Row < Grid.Rows - 1 Then
            Grid.Row = Grid.Row + 1
        End If
    End Sub
    ''' <summary>
    ''' Grid cell positions are in twips. Dividing by 15 converts them to pixels at the standard 15
    ''' twips per pixel, so TxtTemp sits exactly over the current cell.
    ''' </summary>
    Private Sub SetText()
        TxtTemp.Top = Grid.Top + Grid.CellTop / 15
        TxtTemp.Left = Grid.Left + Grid.CellLeft / 15
        TxtTemp.Width = Grid.CellWidth / 15
        TxtTemp.Height = Grid.CellHeight / 15
        TxtTemp.BringToFront()
    End Sub
    Private Sub Grid_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid.EnterCell
        ' Only the amount column (6) can be edited; the other columns are shown read-only.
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

        ' Loading the cell into TxtTemp fires TextChanged, which writes the same text back into
        ' the same cell.
        TxtTemp.Text = Grid.get_TextMatrix(Grid.Row, Grid.Col)
    End Sub

    Private Sub Grid_LeaveCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid.LeaveCell
    End Sub

    ''' <summary>
    ''' The only way grid cells get written. FillGrid and the user's edits both go through this
    ''' handler, so any code that sets TxtTemp.Text changes the cell at the grid's current Row and
    ''' Col.
    ''' </summary>
    Private Sub TxtTemp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTemp.TextChanged
        Grid.set_TextMatrix(Grid.Row, Grid.Col, TxtTemp.Text)
    End Sub

    Private Sub TxtTemp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTemp.KeyPress
        Dim SendKey As Short
        SendKey = Asc(e.KeyChar)

        If SendKey = vbKeyEscape Then
            Exit Sub
        End If

        ' In the amount column, and outside browse mode, GetDigit filters each key as a signed
        ' decimal number. A code of 0 after the call swallows the key.
        If Grid.Col = 6 And ByteOperation <> Operation.BROWSE Then
            Call GetDigit(TxtTemp.Text, SendKey, Mode.SignedFloat)
        End If

        e.KeyChar = Chr(SendKey)

        If SendKey = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtTemp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTemp.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000
        ' Enter on the last data row saves the grid. On any other row it moves down one row, as
        ' the Down arrow does.
        If KeyCode = Keys.Enter And Grid.Row = Grid.Rows - 1 Then
            Call SaveData()
        ElseIf KeyCode = Keys.Up Then
            Call MoveUp()
        ElseIf KeyCode = Keys.Down Then
            Call MoveDown()
        ElseIf KeyCode = Keys.Enter Then
            Call MoveDown()
        End If
    End Sub

End Class
