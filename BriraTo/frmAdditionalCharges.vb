' Maintains per-student additional charges in P_AdditionalCharges for the current session. A
' registration number is checked against P_Student, then PrintData loads the student's course and
' part and fills the grid with that part's existing charges. Picking a voucher type refills the
' installment and fee head lists, and pressing "1" on a grid row loads it into the editor.
' SaveData checks permissions and input, asks for confirmation, then replaces or deletes rows in
' one transaction and redisplays. strCourseCode, bytePartSeqNo, byteSessionCode and byteV_Type are
' set by PrintData and the voucher handler and read by SaveData, so a student must be loaded
' before saving.
Imports System.Data.OleDb
Imports DatabaseLibrary
Imports ModuleLinkLibrary
Public Class frmAdditionalCharges

    ''' <summary>
    ''' Each operation checks one of this object's flags (AddNew, Modify, Delete, Display) and goes
    ''' ahead only when the flag is "Y".
    ''' </summary>
    Dim Perm As New PermissionOnCCC(452)
    ''' <summary>
    ''' Course and part of the loaded student, filled by PrintData and used by every installment
    ''' lookup and by the P_AdditionalCharges keys.
    ''' </summary>
    Dim strCourseCode As String
    ''' <summary>
    ''' byteV_Type, byteInstallment_No and strFH_Code are worked out from the combo texts in
    ''' SaveData just before the SQL is built.
    ''' </summary>
    Dim bytePartSeqNo, byteSessionCode, byteV_Type, byteInstallment_No As Byte
    Dim strFH_Code As String
    ''' <summary>
    ''' 1 when the amount is a percentage, 0 when it is fixed rupees; stored as IsInPer and shown as
    ''' "%" or "Rs." by PrintData.
    ''' </summary>
    Dim byteIsConInPer As Byte
    ''' <summary>
    ''' Current mode, compared against the GC__ constants; txtOperation shows the same mode as text.
    ''' </summary>
    Public byteOperation As Byte

    ''' <summary>
    ''' Fills the voucher list and the comment suggestions, sets NEW mode and the current session,
    ''' and lays out the empty grid.
    ''' </summary>
    Private Sub frmAdditionalCharges_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim con As Object = New OleDbConnection
        Dim Com As OleDbCommand
        Dim Dtr As OleDbDataReader

        con.ConnectionString = ConString
        con.Open()

        MdiParent = MDIParent1

        ' Only receipt-category voucher types with codes 101 to 125 are offered.
        Com = New OleDbCommand("Select VoucherTypeName From tblVoucherType Where VoucherTypeCode>100 And VoucherTypeCode<=125 And VoucherCategory='REC'", con)
        Dtr = Com.ExecuteReader

        cmbVoucher.Items.Clear()

        Do While Dtr.Read = True
            cmbVoucher.Items.Add(Trim(Dtr.GetString(0)))
        Loop
        Com = Nothing
        Dtr = Nothing


        ' Earlier comments are offered for reuse, one entry per distinct text.
        Com = New OleDbCommand("Select Distinct Comments From P_AdditionalCharges", con)
        Dtr = Com.ExecuteReader

        txtComments.Items.Clear()

        Do While Dtr.Read = True
            txtComments.Items.Add(Trim(Dtr.GetString(0)))
        Loop
        Com = Nothing
        Dtr = Nothing

        byteOperation = GC__ADDNEW
        txtOperation.Text = "NEW"


        byteSessionCode = CommonLibrary.G__CUR_SESSIONCODE
        lblSession.Text = "Effected in Session : (" & Trim$(byteSessionCode) & ") " & Trim$(CommonLibrary.G__CUR_SESSIONDESC)

        ' Columns 0 to 4 have width 0, so they hold values without showing them; column 1 keeps
        ' each row's comment for the grid row handler.
        Grid.FormatString = "|||||<Part|<Voucher|<Installment|Fee Head|>Amount|Per./Rs."
        Grid.Rows = 2

        Grid.ColWidth(0) = 0 'Regn No
        Grid.ColWidth(1) = 0 'Comments
        Grid.ColWidth(2) = 0 'Course
        Grid.ColWidth(3) = 0 'PartSeqNo
        Grid.ColWidth(4) = 0 'V_Type
        Grid.ColWidth(5) = 1000 'Part
        Grid.ColWidth(6) = 1900 'Voucher
        Grid.ColWidth(7) = 1800 'Installment
        Grid.ColWidth(8) = 2400 'Fee Head
        Grid.ColWidth(9) = 1000 'Amount
        Grid.ColWidth(10) = 800 'Per./Rs.

        ' Percent is the default mode, so the fixed amount box starts disabled.
        rdbInPercent.Checked = True
        txtFixedAmt.Enabled = False

        txtRegNumber.Focus()

        con.Close()
    End Sub


    ''' <summary>
    ''' Escape closes the form. Enter moves on like Tab, except on the fee head box, where
    ''' cmbFH_KeyPress treats Enter as save.
    ''' </summary>
    Private Sub frmAdditionalCharges_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim byteKeyPressed As Short

        byteKeyPressed = Asc(e.KeyChar)

        If byteKeyPressed = vbKeyEscape Then
            ExitPoint()
        ElseIf byteKeyPressed = vbKeyReturn And Me.ActiveControl.Name <> cmbFH.Name Then
            SendKeys.Send("{TAB}")
        End If

        ' The key code is written back to the event; a code of 0 suppresses the keystroke.
        e.KeyChar = Chr(byteKeyPressed)
        If byteKeyPressed = 0 Then e.Handled = True

    End Sub


    Private Sub frmAdditionalCharges_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim lngKeyPressed, ShiftKeystatus As Short

        lngKeyPressed = e.KeyCode
        ' Integer division by &H10000 leaves only the modifier bits; Keys.Control is &H20000, so a
        ' value of 2 means Ctrl alone.
        ShiftKeystatus = e.KeyData \ &H10000

        ' Ctrl+S saves from any control except the registration box.
        If lngKeyPressed = Keys.S And ShiftKeystatus = 2 And Me.ActiveControl.Name <> txtRegNumber.Name Then
            SaveData()
        ElseIf lngKeyPressed = Keys.D And ShiftKeystatus = 2 And byteOperation = GC__MODIFY And Me.ActiveControl.Name <> txtRegNumber.Name Then
            byteOperation = GC__DELETE
            SaveData()
        ElseIf lngKeyPressed = Keys.F And ShiftKeystatus = 2 And byteOperation = GC__ADDNEW And Me.ActiveControl.Name = txtRegNumber.Name Then
            ModuleLinkLibrary.ShowFindAndSetRegistrationNo(txtRegNumber)
        End If
    End Sub

    Private Sub txtRegNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegNumber.KeyPress
        Dim byteKeyPressed As Short

        byteKeyPressed = Asc(e.KeyChar)

        ' GetDigit applies the unsigned integer mode. Afterwards a code of 0 is suppressed, which
        ' keeps Int64.Parse input to digits.
        CommonLibrary.GetDigit(txtRegNumber.Text, byteKeyPressed, CommonLibrary.Mode.Unsignedint)

        e.KeyChar = Chr(byteKeyPressed)
        If byteKeyPressed = 0 Then e.Handled = True


    End Sub

    ''' <summary>
    ''' When the box is left with a number in it, the number must exist in P_Student before
    ''' PrintData loads the student and their charges.
    ''' </summary>
    Private Sub txtRegNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRegNumber.LostFocus

        Dim con As Object = New OleDbConnection
        Dim Com As OleDbCommand


        con.ConnectionString = ConString
        con.Open()

        Com = New OleDbCommand("Select Registration_No From P_Student Where Registration_No=? ", con)
        If Trim$(txtRegNumber.Text) <> "" Then
            Com.Parameters.Add(New OleDbParameter("@Registration_No", Int64.Parse(Trim$(txtRegNumber.Text))))

            ' ExecuteScalar returns the matching Registration_No, which is compared with the typed
            ' number to decide whether it exists.
            If Com.ExecuteScalar = Int64.Parse(txtRegNumber.Text) Then
                PrintData(Int64.Parse(Trim(txtRegNumber.Text)))
            Else
                MsgBox("Registration Number Dose Not Exists.", MsgBoxStyle.Critical)
                txtRegNumber.Focus()
            End If
        End If
        con.Close()
    End Sub

    ''' <summary>
    ''' Clearing the box first means that a LostFocus raised while closing finds empty text and runs
    ''' no lookup.
    ''' </summary>
    Private Sub ExitPoint()
        txtRegNumber.Text = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same filter as the registration box, but in UnsignedFloat mode so a decimal point is
    ''' accepted.
    ''' </summary>
    Private Sub txtInPercent_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInPercent.KeyPress
        Dim byteKeyPressed As Short

        byteKeyPressed = Asc(e.KeyChar)

        CommonLibrary.GetDigit(txtInPercent.Text, byteKeyPressed, CommonLibrary.Mode.UnsignedFloat)

        e.KeyChar = Chr(byteKeyPressed)
        If byteKeyPressed = 0 Then e.Handled = True

    End Sub

    Private Sub txtFixedAmt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFixedAmt.KeyPress
        Dim byteKeyPressed As Short

        byteKeyPressed = Asc(e.KeyChar)

        CommonLibrary.GetDigit(txtFixedAmt.Text, byteKeyPressed, CommonLibrary.Mode.UnsignedFloat)

        e.KeyChar = Chr(byteKeyPressed)
        If byteKeyPressed = 0 Then e.Handled = True

    End Sub

    ''' <summary>
    ''' The two radio buttons switch between the percent and fixed boxes, so only the box that
    ''' SaveData will read is editable.
    ''' </summary>
    Private Sub rdbInPercent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbInPercent.CheckedChanged
        If rdbInPercent.Checked = True Then
            txtInPercent.Enabled = True
            txtInPercent.Focus()
        Else
            txtInPercent.Enabled = False
        End If
    End Sub

    Private Sub rdbFixedAmt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbFixedAmt.CheckedChanged
        If rdbFixedAmt.Checked = True Then
            txtFixedAmt.Enabled = True
            txtFixedAmt.Focus()
        Else
            txtFixedAmt.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Enter on the fee head box saves directly; the form's KeyPress handler skips the Tab for this
    ''' control.
    ''' </summary>
    Private Sub cmbFH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFH.KeyPress
        Dim byteKeyPressed As Short

        byteKeyPressed = Asc(e.KeyChar)

        If byteKeyPressed = vbKeyReturn Then
            SaveData()
        End If

    End Sub

    ''' <summary>
    ''' Pressing "1" on a data row (row 0 is the header) copies that row into the editor, but only
    ''' once a student is loaded, which the part label shows.
    ''' </summary>
    Private Sub Grid_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid.KeyPressEvent
        Dim byteKeyPressed As Short


        byteKeyPressed = e.keyAscii

        If byteKeyPressed = Keys.D1 And Grid.Row > 0 Then

            If Trim$(lblPart.Text) <> "" Then
                ' A row whose part differs from the loaded part opens in DISPLAY mode; a matching
                ' part opens in MODIFY mode, which also makes Ctrl+D available.
                If Trim$(lblPart.Text) <> Trim$(Grid.TextMatrix(Grid.Row, 5)) Then
                    byteOperation = GC__DISPLAY
                    txtOperation.Text = "DISPLAY"
                Else
                    byteOperation = GC__MODIFY
                    txtOperation.Text = "MODIFY"
                End If

                lblPart.Text = Trim$(Grid.TextMatrix(Grid.Row, 5))

                ' The voucher must be set before the installment and fee head boxes. Changing its
                ' text fires cmbVoucher_TextChanged, which resets both lists to their full
                ' contents.
                cmbVoucher.Text = Trim$(Grid.TextMatrix(Grid.Row, 6))

                ' Each list is cut down to the row's single value, so the installment and fee head
                ' that key the row cannot be changed while modifying.
                cmbInstallment.Items.Clear()
                cmbInstallment.Items.Add(Trim$(Grid.TextMatrix(Grid.Row, 7)))
                cmbInstallment.Text = Trim$(Grid.TextMatrix(Grid.Row, 7))

                cmbFH.Items.Clear()
                cmbFH.Items.Add(Trim$(Grid.TextMatrix(Grid.Row, 8)))
                cmbFH.Text = Trim$(Grid.TextMatrix(Grid.Row, 8))

                txtComments.Text = Trim$(Grid.TextMatrix(Grid.Row, 1))

                ' Column 10 says how column 9 is read: "%" restores percent mode, and anything
                ' else restores fixed mode.
                If Trim$(Grid.TextMatrix(Grid.Row, 10)) = "%" Then
                    txtFixedAmt.Enabled = False
                    txtInPercent.Enabled = True
                    rdbInPercent.Checked = True
                    txtInPercent.Text = Trim$(Grid.TextMatrix(Grid.Row, 9))
                Else
                    txtFixedAmt.Enabled = True
                    txtInPercent.Enabled = False
                    rdbFixedAmt.Checked = True
                    txtFixedAmt.Text = Trim$(Grid.TextMatrix(Grid.Row, 9))
                End If

                ' The registration box stays locked while a row is being edited. PrintData enables
                ' it again after a save.
                txtRegNumber.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Order of steps: permission check, input checks, confirmation, code lookups, then the write
    ''' in one transaction and a reload of the grid.
    ''' </summary>
    Private Sub SaveData()

        If Perm.AddNew <> "Y" And byteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new additional charges.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Perm.Modify <> "Y" And byteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify additional charges.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Perm.Delete <> "Y" And byteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete additional charges.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim con As Object = New OleDbConnection
        Dim Trn As OleDbTransaction
        Dim Com As OleDbCommand
        Dim Dtr As OleDbDataReader
        Dim Con_PayAmt As Double

        Con.ConnectionString = ConString
        Con.Open()

        If Trim$(txtRegNumber.Text) = "" Then
            MsgBox("Registration Number Should Not Be Blank", MsgBoxStyle.Critical)
            txtRegNumber.Focus()
            Con.Close()
            Exit Sub

        ElseIf Trim$(cmbVoucher.Text) = "" Then
            MsgBox("Voucher Type Should Not Be Blank", MsgBoxStyle.Critical)
            txtRegNumber.Focus()
            Con.Close()
            Exit Sub

        ElseIf Trim$(cmbFH.Text) = "" Then
            MsgBox("Fee Head Should Not be Blank", MsgBoxStyle.Critical)
            cmbFH.Focus()
            Con.Close()
            Exit Sub

        ElseIf rdbInPercent.Checked = True Then
            If Trim$(txtInPercent.Text) = "" Then
                MsgBox("Amount In Additional Charges Should Not be Blank", MsgBoxStyle.Critical)
                txtInPercent.Focus()
                Con.Close()
                Exit Sub
            ElseIf Not (CDbl(txtInPercent.Text) > 0 And CDbl(txtInPercent.Text) <= 100) Then
                MsgBox("Amount In Percentage Should Be Between 0 to 100.", MsgBoxStyle.Critical)
                txtInPercent.Focus()
                Con.Close()
                Exit Sub
            End If
        ElseIf rdbFixedAmt.Checked = True Then
            If Trim$(txtFixedAmt.Text) = "" Then
                MsgBox("Additional Charges Amount Should Not be Blank", MsgBoxStyle.Critical)
                txtFixedAmt.Focus()
                Con.Close()
                Exit Sub
            End If
        End If

        If Trim$(cmbInstallment.Text) = "" Then
            MsgBox("Installment Should Not be Blank", MsgBoxStyle.Critical)
            txtInPercent.Focus()
            Con.Close()
            Exit Sub
        End If

        CommonLibrary.ShowQuit(byteOperation)

        ' Only MYQUIT = YES goes on. A declined delete drops back to modify mode at the end.
        If CommonLibrary.MYQUIT = YES Then

            ' Combo texts are turned into the codes the tables store. The installment lookup uses
            ' the session, voucher, course and part of the loaded student.
            byteV_Type = GetVoucherTypeCodeToName(cmbVoucher.Text)
            byteInstallment_No = GetInstallmentNoToDesc(byteSessionCode, byteV_Type, strCourseCode, bytePartSeqNo, cmbInstallment.Text)
            strFH_Code = GetFH_CodeToFH_Desc(cmbFH.Text)

            ' The same Amount column holds either the percent or the rupee figure; byteIsConInPer
            ' tells them apart.
            If rdbInPercent.Checked = True Then
                byteIsConInPer = 1
                Con_PayAmt = CDbl(txtInPercent.Text)
            Else
                byteIsConInPer = 0
                Con_PayAmt = CDbl(txtFixedAmt.Text)
            End If

            Dtr = Nothing
            ' For "All", a reader lists every installment defined for this session, course, part
            ' and voucher type. It is opened before the transaction starts.
            If Trim$(cmbInstallment.Text) = "All" Then
                Com = New OleDbCommand("Select Installment_No From P_Installment Where SessionCode=" & byteSessionCode & " And CourseCode=? And Part_Seq_No=" & bytePartSeqNo & " And V_Type=" & byteV_Type & " ", Con)
                Com.Parameters.Add(New OleDbParameter("@CourseCode", strCourseCode))
                Dtr = Com.ExecuteReader()
            End If

            Trn = Con.BeginTransaction

            Try
                ' Add and modify take the same path. Any row with the same key is deleted and then
                ' inserted again, so saving twice leaves one row, and modify overwrites.
                If byteOperation = GC__ADDNEW Or byteOperation = GC__MODIFY Then

                    If Trim$(cmbInstallment.Text) = "All" Then

                        ' Each installment gets its own delete and insert with the same amount.
                        ' For example, three installments give three deletes and three inserts.
                        Do While Dtr.Read = True
                            byteInstallment_No = Dtr.GetByte(0)
                            Com = New OleDbCommand("Delete From P_AdditionalCharges Where Registration_No=" & Int64.Parse(txtRegNumber.Text) & " And Part_Seq_No=" & bytePartSeqNo & " And V_Type=" & byteV_Type & " And Installment_No=" & byteInstallment_No & " And FH_Code=?", Con)
                            Com.Parameters.Add(New OleDbParameter("@FH_Code", Trim$(strFH_Code)))
                            Com.Transaction = Trn
                            Com.ExecuteNonQuery()
                            Com = Nothing

                            Com = New OleDbCommand("Insert Into P_AdditionalCharges (Registration_No,Part_Seq_No,V_Type,Installment_No,FH_Code,Amount,IsInPer,Comments,SessionCode) Values(" & Int64.Parse(txtRegNumber.Text) & "," & bytePartSeqNo & "," & byteV_Type & "," & byteInstallment_No & ",?," & Con_PayAmt & "," & byteIsConInPer & ",?," & byteSessionCode & ")", Con)
                            Com.Parameters.Add(New OleDbParameter("@FH_Code", Trim$(strFH_Code)))
                            Com.Parameters.Add(New OleDbParameter("@Comments", Trim$(txtComments.Text)))
                            Com.Transaction = Trn
                            Com.ExecuteNonQuery()
                            Com = Nothing
                        Loop

                    Else

                        Com = New OleDbCommand("Delete From P_AdditionalCharges Where Registration_No=" & Int64.Parse(txtRegNumber.Text) & " And Part_Seq_No=" & bytePartSeqNo & " And V_Type=" & byteV_Type & " And Installment_No=" & byteInstallment_No & " And FH_Code=?", Con)
                        Com.Parameters.Add(New OleDbParameter("@FH_Code", Trim$(strFH_Code)))
                        Com.Transaction = Trn
                        Com.ExecuteNonQuery()
                        Com = Nothing


                        Com = New OleDbCommand("Insert Into P_AdditionalCharges (Registration_No,Part_Seq_No,V_Type,Installment_No,FH_Code,Amount,IsInPer,Comments,SessionCode) Values(" & Int64.Parse(txtRegNumber.Text) & "," & bytePartSeqNo & "," & byteV_Type & "," & byteInstallment_No & ",?," & Con_PayAmt & "," & byteIsConInPer & ",?," & byteSessionCode & ")", Con)
                        Com.Parameters.Add(New OleDbParameter("@FH_Code", Trim$(strFH_Code)))
                        Com.Parameters.Add(New OleDbParameter("@Comments", Trim$(txtComments.Text)))

                        Com.Transaction = Trn
                        Com.ExecuteNonQuery()
                        Com = Nothing
                    End If

                ElseIf byteOperation = GC__DELETE Then
                    ' Delete removes only the row keyed by the selected registration, part,
                    ' voucher, installment and fee head.
                    Com = New OleDbCommand("Delete From P_AdditionalCharges Where Registration_No=" & Int64.Parse(txtRegNumber.Text) & " And Part_Seq_No=" & bytePartSeqNo & " And V_Type=" & byteV_Type & " And Installment_No=" & byteInstallment_No & " And FH_Code=?", Con)
                    Com.Parameters.Add(New OleDbParameter("@FH_Code", Trim$(strFH_Code)))
                    Com.Transaction = Trn
                    Com.ExecuteNonQuery()
                    Com = Nothing
                End If
                ' On success all statements commit together. On any exception the message is shown
                ' and every statement in the transaction is rolled back.
                Trn.Commit()
                Con.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                Trn.Rollback()
                Con.Close()
            End Try

            ' Reloading the grid after either outcome also puts the form back in NEW mode, because
            ' PrintData sets it.
            PrintData(Int64.Parse(Trim$(txtRegNumber.Text)))

        ElseIf byteOperation = GC__DELETE Then
            byteOperation = GC__MODIFY
        End If

    End Sub

    ''' <summary>
    ''' Loads the student's name, course and part for the current session, then lists the charges
    ''' for that part in the grid. It also resets the form to NEW mode.
    ''' </summary>
    Private Sub PrintData(ByVal lngRegistrationNo As Int64)

        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display the additional charges.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim con As Object = New OleDbConnection
        Dim Com As OleDbCommand
        Dim Dtr As OleDbDataReader
        Dim lngRowPointer As Integer

        con.ConnectionString = ConString
        con.Open()

        byteOperation = GC__ADDNEW
        txtOperation.Text = "NEW"

        txtRegNumber.Enabled = True

        ' The student must have a P_StudentInPart row for the current session; without one the
        ' load stops with an error.
        Com = New OleDbCommand("Select StudentName,CourseCode,Part_Seq_No From P_Student,P_StudentInPart Where P_StudentInPart.Registration_No=" & lngRegistrationNo & " And P_Student.Registration_No=P_StudentInPart.Registration_No And P_StudentInPart.SessionCode=" & byteSessionCode & " ", con)
        Dtr = Com.ExecuteReader

        If Dtr.Read = True Then
            lblName.Text = Dtr.GetString(0)
            strCourseCode = Dtr.GetString(1)
            lblCourse.Text = GetCourseDescToCourseCode(strCourseCode)
            bytePartSeqNo = Dtr.GetByte(2)
            lblPart.Text = GetPart(strCourseCode, bytePartSeqNo)
        Else
            MsgBox("Invalid Registration Number.", MsgBoxStyle.Critical)
            txtRegNumber.Focus()
            con.Close()
            Exit Sub
        End If
        Com = Nothing
        Dtr = Nothing

        ' Choosing the first voucher fires cmbVoucher_TextChanged, which fills the installment and
        ' fee head lists now that the course and part are known.
        If cmbVoucher.Items.Count > 0 Then
            cmbVoucher.Text = cmbVoucher.Items(0)
            byteV_Type = GetVoucherTypeCodeToName(cmbVoucher.Text)
        End If

        ' All of the student's charges are read. The loop below keeps only those whose part name
        ' matches the loaded part.
        Com = New OleDbCommand("Select Registration_No,Part_Seq_No,V_Type,Installment_No,FH_Code,Amount,IsInPer,Comments From P_AdditionalCharges Where Registration_No=" & lngRegistrationNo & " ", con)
        Dtr = Com.ExecuteReader

        ' Writing starts at row 1 because row 0 is the header. The grid gains one row for each
        ' charge written.
        lngRowPointer = 1

        Grid.Clear()

        Grid.FormatString = "|||||<Part|<Voucher|<Installment|Fee Head|>Amount|Per./Rs."
        Grid.Rows = 2

        Grid.ColWidth(0) = 0 'Regn No
        Grid.ColWidth(1) = 0 'Comments
        Grid.ColWidth(2) = 0 'Course
        Grid.ColWidth(3) = 0 'PartSeqNo
        Grid.ColWidth(4) = 0 'V_Type
        Grid.ColWidth(5) = 1000 'Part
        Grid.ColWidth(6) = 1900 'Voucher
        Grid.ColWidth(7) = 1800 'Installment
        Grid.ColWidth(8) = 2400 'Fee Head
        Grid.ColWidth(9) = 1000 'Amount
        Grid.ColWidth(10) = 800 'Per./Rs.

        Do While Dtr.Read = True
            If Trim$(lblPart.Text) = Trim$(GetPart(Trim$(strCourseCode), Dtr.GetByte(1))) Then

                Grid.Col = 0
                Grid.Row = lngRowPointer
                Grid.Text = Dtr.GetInt64(0) 'Reg No

                Grid.Col = 1
                Grid.Row = lngRowPointer
                Grid.Text = Dtr.GetString(7) 'Comments

                Grid.Col = 5
                Grid.Row = lngRowPointer
                Grid.Text = GetPart(Trim$(strCourseCode), Dtr.GetByte(1)) 'Part

                Grid.Col = 6
                Grid.Row = lngRowPointer
                Grid.Text = GetVoucherTypeNameToCode(Dtr.GetByte(2)) 'Voucher

                Grid.Col = 7
                Grid.Row = lngRowPointer
                ' The installment text is looked up with the session the student had in that part,
                ' not the current session.
                Grid.Text = GetInstallmentDescToNo(GetSessionCodeOfStudent(lngRegistrationNo, Dtr.GetByte(1)), Dtr.GetByte(2), strCourseCode, Dtr.GetByte(1), Dtr.GetByte(3)) 'Installment

                Grid.Col = 8
                Grid.Row = lngRowPointer
                Grid.Text = GetFH_DescToFH_Code(Dtr.GetString(4)) 'Fee Head

                Grid.Col = 9
                Grid.Row = lngRowPointer
                Grid.Text = Dtr.GetDouble(5) 'Amount

                Grid.Col = 10
                Grid.Row = lngRowPointer
                Grid.Text = IIf(Dtr.GetByte(6) = 1, "%", "Rs.") 'Per./Rs.

                Grid.Rows = Grid.Rows + 1
                lngRowPointer = lngRowPointer + 1
            End If

        Loop

        ' The final blank row is removed. For example, three matches take Rows from 2 to 5 and
        ' then to 4, the header plus three; with no matches Rows ends at 1.
        Grid.Rows = Grid.Rows - 1
        ' When there is at least one data row, the first row is highlighted across all columns.
        If Grid.Rows > 1 Then
            Grid.Row = 1
            Grid.Col = 0
            Grid.ColSel = Grid.Cols - 1
        End If
        con.Close()
    End Sub

    ''' <summary>
    ''' Each voucher change rebuilds the installment list as "All" followed by the descriptions for
    ''' the loaded student's course and part. It also rebuilds the fee head list from the voucher
    ''' type's fee heads in this session.
    ''' </summary>
    Private Sub cmbVoucher_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVoucher.TextChanged

        Dim con As Object = New OleDbConnection
        Dim Com As OleDbCommand
        Dim Dtr As OleDbDataReader

        con.ConnectionString = ConString
        con.Open()

        cmbInstallment.Items.Clear()
        cmbInstallment.Items.Add("All")
        cmbInstallment.Text = "All"

        If Trim$(cmbVoucher.Text) <> "" Then
            byteV_Type = GetVoucherTypeCodeToName(Trim$(cmbVoucher.Text))
        End If

        ' Installment descriptions are loaded only once a registration number is present, because
        ' they depend on strCourseCode and bytePartSeqNo from PrintData.
        If Trim$(cmbVoucher.Text) <> "" And Trim$(txtRegNumber.Text) <> "" Then
            Com = New OleDbCommand("Select Inst_Description From P_Installment Where SessionCode=" & byteSessionCode & " And CourseCode=? And Part_Seq_No=" & bytePartSeqNo & " And V_Type=" & byteV_Type & " ", con)
            Com.Parameters.Add(New OleDbParameter("@CourseCode", Trim$(strCourseCode)))
            Dtr = Com.ExecuteReader

            Do While Dtr.Read = True
                cmbInstallment.Items.Add(Trim$(Dtr.GetString(0)))
            Loop
            Com = Nothing
            Dtr = Nothing
        End If

        If Trim$(cmbVoucher.Text) <> "" Then
            Com = New OleDbCommand("Select FH_Code From P_FH_InVoucher Where SessionCode=" & byteSessionCode & " And V_Type=" & byteV_Type & " ", con)
            Dtr = Com.ExecuteReader

            cmbFH.Items.Clear()
            Do While Dtr.Read = True
                ' The stored fee head codes are shown as descriptions; SaveData turns the chosen
                ' description back into a code.
                cmbFH.Items.Add(GetFH_DescToFH_Code(Trim$(Dtr.GetString(0))))
            Loop
            Com = Nothing
            Dtr = Nothing
        End If

        con.Close()
    End Sub

    ''' <summary>
    ''' Same save path as Ctrl+S and Enter on the fee head box.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Same exit as the Escape key.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub


End Class
