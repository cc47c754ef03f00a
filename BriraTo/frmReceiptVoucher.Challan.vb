' Runs the grid editing, totalling, payment-mode and challan parts of the receipt voucher form.
' Keys typed into TxtTemp move between cells of Grid, and the lookup grid GridFind fills the item
' and amount columns. SetTotalAmount turns column 6 into ChalanAmt and the total fields.
' GenerateChallan uses ChalanAmt for a new P_BankChalan row, then prints it and reopens the form
' in add-new mode. SetCheqDdDetails sets the payment radios, and each radio change goes through
' PayModeEnableDisable to switch the instrument fields on or off.
Option Strict Off
Option Explicit On
Imports ADODB
Imports System.Data.OleDb
Partial Public Class frmReceiptVoucher
    Inherits System.Windows.Forms.Form

    Private Sub TxtTemp_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtTemp.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = vbKeyEscape Then Exit Sub
        ' Only the amount column (6) is filtered, and only when the form is not in display mode.
        ' If GetDigit sets KeyAscii to 0, the Handled test below throws the key away.
        If Grid.Col = 6 And byteOperation <> GC__DISPLAY Then
            GetDigit(TxtTemp.Text, KeyAscii, Mode.SignedFloat)
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then eventArgs.Handled = True
    End Sub
    Private Sub TxtTemp_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TxtTemp.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = vbKeyReturn Then
            ' Enter on a blank item cell in the last row ends entry, but only when Rows > 2, so at
            ' least one earlier data row exists below header row 0. For example, with Rows = 4 and
            ' Row = 3 and column 5 empty, the stray amount is cleared and focus jumps to the grand
            ' total. SuppressKeyPress stops the Enter from reaching KeyPress.
            If Trim(Grid.get_TextMatrix(Grid.Row, 5)) = "" And Grid.Row = Grid.Rows - 1 And Grid.Rows > 2 Then
                Grid.set_TextMatrix(Grid.Row, 6, "")
                WantChange = True
                TxtTemp.Text = ""
                ' WantChange is True only while TxtTemp is cleared here, then goes back to False.
                WantChange = False
                txtGrandTot.Focus()
                eventArgs.SuppressKeyPress = True
            ElseIf Grid.Col = 6 Then
                MoveDown()
                Grid.Col = 5
            Else
                MoveRight()

            End If
        ElseIf Grid.Col = 5 And (KeyCode = vbKeyUp Or KeyCode = vbKeyDown) And GridFind.Visible = True Then
            MoveUpDown(GridFind, KeyCode)
        Else
            If KeyCode = vbKeyLeft Then
                MoveLeft()
            ElseIf KeyCode = vbKeyUp Then
                MoveUp()
            ElseIf KeyCode = vbKeyRight Then
                MoveRight()
            ElseIf KeyCode = vbKeyDown Then
                MoveDown()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds up column 6 from row 1 to the last row, skipping header row 0. For example, cells
    ''' "1,200.00" and "300.50" give 1500.5, which is shown with two decimals and in words.
    ''' GenerateChallan puts ChalanAmt into its insert, so the stored amount is the one from the
    ''' last run of this method.
    ''' </summary>
    Private Sub SetTotalAmount()
        Dim amt As Double
        Dim row As Integer
        Dim total As Double
        For row = 1 To Grid.Rows - 1
            amt = DeformatNum(Trim(Grid.get_TextMatrix(row, 6)))
            total = total + amt
        Next
        ChalanAmt = total
        txtGrandTot.Text = FormatNumber(total, 2)
        txtInWord.Text = NumWord(total)
    End Sub
    Private Sub txtGrandTot_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtGrandTot.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Enter in the grand total saves, the same as the Save button.
        If KeyCode = vbKeyReturn Then
            SaveData()
        End If
    End Sub
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        SaveData()

    End Sub
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub
    Private Sub rdbCash_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rdbCash.CheckedChanged
        PayModeEnableDisable()
    End Sub
    Private Sub rdbCheque_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rdbCheque.CheckedChanged
        PayModeEnableDisable()
    End Sub
    Private Sub rdbDD_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rdbDD.CheckedChanged
        PayModeEnableDisable()
    End Sub
    Private Sub rdbOnline_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rdbOnline.CheckedChanged
        PayModeEnableDisable()
    End Sub
    ''' <summary>
    ''' Each radio's CheckedChanged lands here, both for the radio that becomes checked and for the
    ''' one that is cleared, so this can run twice per switch. The result depends only on the final
    ''' states: cash turns off every instrument field, cheque and DD turn them all on, and online
    ''' keeps only the number and date.
    ''' </summary>
    Private Sub PayModeEnableDisable()
        If rdbCash.Checked = True Then
            lblCheqNo.Enabled = False
            lblDated.Enabled = False
            lblBank.Enabled = False
            lblInFavor.Enabled = False
            dtDated.Enabled = False
            txtCheqNo.Enabled = False
            cmbBankName.Enabled = False
            cmbFavorof.Enabled = False
        Else
            lblCheqNo.Enabled = True
            lblDated.Enabled = True
            lblInFavor.Enabled = True
            lblBank.Enabled = True
            dtDated.Enabled = True
            txtCheqNo.Enabled = True
            cmbBankName.Enabled = True
            cmbFavorof.Enabled = True
            ' For online payment the bank and in-favour-of fields stay disabled, after the block
            ' above has enabled everything.
            If rdbOnline.Checked = True Then
                lblInFavor.Enabled = False
                lblBank.Enabled = False
                cmbBankName.Enabled = False
                cmbFavorof.Enabled = False
            End If

        End If
    End Sub
    ''' <summary>
    ''' Reads the instrument row for this voucher type and receipt number, using only the first row
    ''' returned. Setting a radio here fires PayModeEnableDisable, so the field states follow the
    ''' loaded pay type.
    ''' </summary>
    Private Sub SetCheqDdDetails()
        Dim cmd As OleDbCommand
        Dim dr7 As OleDbDataReader
        Dim con1 As New OleDbConnection
        With con1


            .ConnectionString = ConString
            .Open()
            Try
            cmd = New OleDbCommand("Select PayType,CheqDDNo,Dated,BankName,InFavorOf From P_ChequeDDInfo Where VType=" & byteV_TYPE & " And VNo=? ", con1)
            cmd.Parameters.Add(New OleDbParameter("@VNo", txtReceiptNumber.Text))
            dr7 = cmd.ExecuteReader
            If dr7.Read Then
                ' PayType "C" maps to cheque and "D" to DD, and any other stored value is shown as
                ' online.
                If Trim(dr7.GetString(0)) = "C" Then
                    rdbCheque.Checked = True
                ElseIf Trim(dr7.GetString(0)) = "D" Then
                    rdbDD.Checked = True
                Else
                    rdbOnline.Checked = True
                End If
                txtCheqNo.Text = dr7.GetString(1)
                dtDated.Value = dr7.GetDateTime(2)
                cmbBankName.Text = dr7.GetString(3)
                cmbFavorof.Text = dr7.GetString(4)
            Else
                rdbCash.Checked = True
                txtCheqNo.Text = ""
                cmbBankName.Text = ""
                cmbFavorof.Text = ""
            End If
            cmd = Nothing
            dr7 = Nothing
            Finally
            .Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Copies the chosen lookup row into the current grid row: column 5 to column 5 and the edit
    ''' box, column 1 to the amount formatted to two decimals, and column 0 to column 0. The Enter
    ''' handler below repeats the same steps, so a change to one must be made to the other.
    ''' </summary>
    Private Sub GridFind_DblClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridFind.DblClick
        Grid.set_TextMatrix(Grid.Row, 5, GridFind.get_TextMatrix(GridFind.Row, 5))
        TxtTemp.Text = GridFind.get_TextMatrix(GridFind.Row, 5)
        Grid.set_TextMatrix(Grid.Row, 6, FormatNum(GridFind.get_TextMatrix(GridFind.Row, 1), 2))
        Grid.set_TextMatrix(Grid.Row, 0, GridFind.get_TextMatrix(GridFind.Row, 0))

        GridFind.Visible = False
        TxtTemp.Focus()

    End Sub
    Private Sub GridFind_KeyPressEvent(ByVal sender As System.Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles GridFind.KeyPressEvent
        If e.keyAscii = vbKeyReturn Then
            Grid.set_TextMatrix(Grid.Row, 5, GridFind.get_TextMatrix(GridFind.Row, 5))
            TxtTemp.Text = GridFind.get_TextMatrix(GridFind.Row, 5)
            Grid.set_TextMatrix(Grid.Row, 6, FormatNum(GridFind.get_TextMatrix(GridFind.Row, 1), 2))
            Grid.set_TextMatrix(Grid.Row, 0, GridFind.get_TextMatrix(GridFind.Row, 0))
            GridFind.Visible = False
            TxtTemp.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Runs only in add-new mode and only after the ShowQuit prompt returns YES. Whether it
    ''' succeeds or fails, the form then closes and a fresh add-new voucher opens.
    ''' </summary>
    Private Sub GenerateChallan()
        If byteOperation <> GC__ADDNEW Then
            MsgBox("Chalan can only be generated for new fee vouchers", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim cmd As OleDbCommand
        Dim con1 As New OleDbConnection

        With con1
            .ConnectionString = ConString
            .Open()
            ShowQuit(byteOperation)
            If MYQUIT = YES Then

                Dim sessionname As String = GetSessionDesciption(byteSessionCode)

                ' A blank registration number is stored as 0, and the voucher date is used as the
                ' date of birth.
                If Trim(txtRegNumber.Text) = "" Then ' when regno=0
                    txtRegNumber.Text = 0
                    dtDOB = dtVoucherDate.Value
                End If
                Dim trans As OleDbTransaction = con1.BeginTransaction
                Dim committed As Boolean = False

                Try
                    ' TABLOCKX with HOLDLOCK keeps an exclusive lock on P_BankChalan until the
                    ' transaction ends. This stops two users from reading the same maximum and
                    ' inserting the same number.
                    cmd = New OleDbCommand("Select Max(ChalanNo) From P_BankChalan WITH(TABLOCKX,HOLDLOCK) ", con1)
                    cmd.Transaction = trans
                    ' An empty table gives NULL, which ToString turns into "", so numbering starts
                    ' at 1. Otherwise a maximum of 41 gives 42. The second ExecuteScalar runs
                    ' under the same lock, so it returns the same value.
                    If cmd.ExecuteScalar.ToString = "" Then
                        lngNewVNo = 0
                    Else
                        lngNewVNo = CType(cmd.ExecuteScalar(), Long)
                    End If
                    lngNewVNo = lngNewVNo + 1
                    cmd = Nothing

                    txtChallanNo.Text = lngNewVNo
                    strUserCode = G__CURRENT_UID
                    ' The "?" markers are bound by position, so the order of the Parameters.Add
                    ' calls below must match: VoucherName, SessionName, Registration_No,
                    ' CourseCode, CourseName, PartName, StudentName, FatherName, AmountInWord,
                    ' PayStatus, Remark and UserCode. Both installment columns are fixed at 0.
                    cmd = New OleDbCommand("Insert Into P_BankChalan (ChalanNo,Chalan_Date,V_Type,VoucherName,FinYearCode," & _
                    "SessionCode,SessionName,Registration_No,CourseCode,CourseName,Part_Seq_No,PartName," & _
                    "StudentName,FatherName,DOB,Installment_no,Installment_noTo,ChalanAmount,AmountInWord,PayStatus,Remark,UserCode) Values(" & lngNewVNo & "," & MakeDateConstForUpdt(dtVoucherDate.Value, G__DATABASE_ENV) & "," & byteV_TYPE & ",?," & CType(G__CUR_FINYEARCODE, Integer) & "," & byteSessionCode & _
                    ",?,?,?,?," & bytePartSeqNo & ",?,?,?," & MakeDateConstForUpdt(dtDOB, G__DATABASE_ENV) & ",0,0," & ChalanAmt & ",?,?,?,?)", con1)


                    cmd.Parameters.Add(New OleDbParameter("@VoucherName", "Receipt Voucher"))
                    cmd.Parameters.Add(New OleDbParameter("@SessionName", Trim(sessionname)))
                    cmd.Parameters.Add(New OleDbParameter("@RegNo", txtRegNumber.Text))
                    cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strCourseCode)))
                    cmd.Parameters.Add(New OleDbParameter("@CourseName", Trim(txtCourseDescription.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@PartName", Trim(cmbPart.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@StudentName", Trim(txtName.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@FatherName", Trim(txtFatherName.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@AmtInWords", Trim(txtInWord.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@PayStatus", Trim("UNPAID")))
                    cmd.Parameters.Add(New OleDbParameter("@Remark", Trim(txtNarration.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@UserCode", Trim(strUserCode)))

                    cmd.Transaction = trans

                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                    trans.Commit()
                    ' After the commit the row is saved. If Close or PrintChallan fails later, the
                    ' Catch shows the error but does not roll back.
                    committed = True

                    .Close()

                    PrintChallan()

                Catch ex As Exception
                    MsgBox(ex.Message)

                    If Not committed Then
                        MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                        trans.Rollback()
                    End If
                    .Close()
                End Try

                Me.Close()
                ShowReceiptVoucher(GC__ADDNEW, 0)
            Else
                .Close()
            End If
        End With
    End Sub
    ''' <summary>
    ''' For direct print or preview, margins and paper length come from environment settings. The
    ''' width of 850 is in hundredths of an inch, which is 8.5 inches.
    ''' </summary>
    Private Sub PrintChallan()
        Dim dlgdialog As New frmPrintDialog
        With dlgdialog
            .strSource = "Challan"
            .ShowDialog()
            Dim PrintChlnDoc As Short
            PrintChlnDoc = .strButtonPressed
            If PrintChlnDoc = GC__DIRECTONPRINTER Or PrintChlnDoc = GC__PREVIEW Then

                PD.DefaultPageSettings.Margins.Left = GetEnvironment("PR_CHALN_LM", "**")
                PD.DefaultPageSettings.Margins.Top = GetEnvironment("PR_CHALN_TM", "**")
                PD.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("ChlnPage", 850, GetEnvironment("PR_PR_CHALN_PL", "**"))

            End If
            PP.Document = PD
            ' Preview opens the preview dialog. Any other choice sends PD straight to the printer.
            If PrintChlnDoc = GC__PREVIEW Then
                PP.ShowDialog()
            Else
                PP.Document.Print()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Reprints only a challan number that already exists in P_BankChalan. IsPrintChallan is True
    ''' only while PrintChallan runs, then it is reset.
    ''' </summary>
    Private Sub cmdPrintChallan_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrintChallan.Click
        Dim cmd As OleDbCommand
        Dim dr7 As OleDbDataReader
        Dim con1 As New OleDbConnection
        If Trim(txtChallanNo.Text) = "" Then
            MsgBox("Enter challan number to be printed.", MsgBoxStyle.Information)
            Exit Sub
        End If
        With con1
            .ConnectionString = ConString
            .Open()
            Try
            cmd = New OleDbCommand("Select ChalanNo From P_BankChalan Where ChalanNo=? ", con1)
            cmd.Parameters.Add(New OleDbParameter("@ChalanNo", txtChallanNo.Text))
            dr7 = cmd.ExecuteReader
            If dr7.Read Then
                IsPrintChallan = True
                PrintChallan()
                IsPrintChallan = False
            Else
                MsgBox("Challan number does not found.", MsgBoxStyle.Information)
            End If
            cmd = Nothing
            dr7 = Nothing
            Finally
            .Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Lets only unsigned-integer input into the challan number box. A key that GetDigit sets to 0
    ''' is discarded.
    ''' </summary>
    Private Sub txtChallanNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtChallanNo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        GetDigit(txtChallanNo.Text, KeyAscii, Mode.Unsignedint)
        eventArgs.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then
            eventArgs.Handled = True
        End If
    End Sub

End Class
