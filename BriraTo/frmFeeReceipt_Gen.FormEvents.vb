' Drives a fee receipt voucher form. On load it fills the bank and in-favour-of lists, lays out
' the fee heads grid, sets the mode label, and then either loads an existing voucher or prepares
' the next receipt number and book serial. Every query filters on byteV_TYPE, which Load sets to
' 102, so Load must run before the numbering and navigation helpers. Keyboard handlers send Ctrl
' shortcuts to save, delete, cancel and registration search, and PageUp/PageDown step through
' receipts. Leaving the book, serial or registration box runs lookups that can switch to an
' existing voucher or redraw installment details through PrintInfo.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class frmFeeReceipt_Gen
    Inherits System.Windows.Forms.Form

    '*************************************
    'frmFeeReceipt
    'Voucher Entry Form For Fees
    '*************************************

    '-----------------------------------------------
    '-----------------------------------------------
    '-----------------------------------------------

    Private Sub frmFeeReceipt_Gen_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim conFee As New OleDbConnection
        Dim cmdTmp As OleDbCommand

        Dim tmpLvSQLStr As String

        ' When the ListHintRefresh setting is "Y", setDBHindsForVouchers runs before the DBH
        ' arrays are read below, so the combo boxes get the refreshed lists.
        If Trim(GetEnvironment("ListHintRefresh", "**")) = "Y" Then
            setDBHindsForVouchers()
        End If

        conFee.ConnectionString = ConString
        conFee.Open()
        Me.MdiParent = MDIParent1
        byteSessionCode = G__CUR_SESSIONCODE
        ' Voucher type 102 marks fee receipts here; it filters every P_FeeVoucher query in this
        ' form.
        byteV_TYPE = 102
        '---Checking Print Mode
        If Trim(GetCoockie("VoucherPrintOn")) = "Ledger" Then
            ' prnMod becomes 2 only when the VoucherPrintOn cookie is exactly "Ledger"; any other
            ' value, including a missing one, gives 1.
            prnMod = 2
        Else
            prnMod = 1
        End If
        '-------
        DBH_indx = 1
        ' Copying starts at index 1, so element 0 of DBH_BankName never reaches the combo box; the
        ' in-favour-of loop below does the same.
        Do While DBH_indx < DBH_BankName.Length
            cmbBankName.Items.Add(DBH_BankName(DBH_indx))
            DBH_indx = DBH_indx + 1
        Loop

        DBH_indx = 1
        Do While DBH_indx < DBH_InFevourOf.Length
            cmbFavorof.Items.Add(DBH_InFevourOf(DBH_indx))
            DBH_indx = DBH_indx + 1
        Loop

        txtUser.Text = Trim(G__CURRENT_UNAME) & " (" & G__CURRENT_UID & ")"
        dtVoucherDate.Text = G__CUR_DATE
        ' Under the SameAsCurDate policy the date stays locked to the current date set just above.
        If Trim(G__VOUCHER_DATE_POLICY) = "SameAsCurDate" Then
            dtVoucherDate.Enabled = False
        End If

        '---Fee Heads Grid
        Grid.Clear()


        ' Declares 12 columns: 0 to 9 hold codes and blanks, 10 is the left-aligned fee head name
        ' and 11 the right-aligned amount, following the < and > marks.
        Grid.FormatString = "SeqNo|FH_Code|FH_Type|AccountCode|||||||<Fee Heads|>Amount"

        ' Two rows give the header row plus one data row.
        Grid.Rows = 2
        ' Columns 0 to 9 get zero width, so their values stay in the grid but are not shown.
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 0
        Grid.ColWidth(5) = 0
        Grid.ColWidth(6) = 0
        Grid.ColWidth(7) = 0
        Grid.ColWidth(8) = 0
        Grid.ColWidth(9) = 0
        Grid.ColWidth(10) = 7800
        Grid.ColWidth(11) = 2000
        '----------------------------------------

        TxtTemp.Text = ""
        ' Add mode starts from the last used registration number; every other mode loads the
        ' voucher in lngVoucherNumber.
        If byteOperation = GC__ADDNEW Then   'Add Mode
            txtOperation.Text = "NEW"
            txtRegistrationNumber.Text = Trim(G_LASTREGNO)
        ElseIf byteOperation = GC__MODIFY Then
            txtOperation.Text = "MODIFY"
            ShowVoucher(lngVoucherNumber)
        ElseIf byteOperation = GC__DELETE Then
            txtOperation.Text = "DELETE"
            ShowVoucher(lngVoucherNumber)
        Else    'Display Mode
            txtOperation.Text = "DISPLAY"
            ShowVoucher(lngVoucherNumber)

        End If

        If byteOperation = GC__ADDNEW Then
            ' The maximum runs over all receipts of this type in any year or book. An empty table
            ' returns DBNull, whose text is "", so numbering starts at 1; a maximum of 57 gives
            ' 58.
            tmpLvSQLStr = "Select Max(V_No) From P_FeeVoucher Where V_Type=" & byteV_TYPE & " "
            cmdTmp = New OleDbCommand(tmpLvSQLStr, conFee)
            If cmdTmp.ExecuteScalar.ToString = "" Then
                lngNewVNo = 0
            Else
                lngNewVNo = cmdTmp.ExecuteScalar
            End If
            lngNewVNo = lngNewVNo + 1
            txtReceiptNumber.Text = lngNewVNo
            cmdTmp = Nothing

            ' A new receipt starts in book 1, and its serial is the next one in that book for the
            ' current financial year.
            txtBookNo.Text = 1
            txtVSrNo.Text = NewVSrNo(txtBookNo.Text)
        End If

        txtRegistrationNumber.Focus()
        conFee.Close()

        '-----Applicant's Registration No
        If lngRegistrationNumber > 0 Then
            txtRegistrationNumber.Text = lngRegistrationNumber
            PrintInfo(txtRegistrationNumber.Text, 0)
            txtRegistrationNumber.Enabled = False
        End If

    End Sub

    Private Sub frmFeeReceipt_Gen_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' KeyAscii is a character code compared with Keys values: 27 is Escape and 13 is Enter.
        If KeyAscii = Keys.Escape Then
            ExitPoint()
        ElseIf KeyAscii = Keys.Enter And Me.ActiveControl.Name <> TxtTemp.Name Then
            SendKeys.Send("{TAB}")
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub frmFeeReceipt_Gen_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by 65536 leaves the modifier bits. Ctrl alone gives 2, so Ctrl+S
        ' (KeyData 0x20053) yields Shift = 2, while Ctrl+Shift+S gives 3 and matches no shortcut.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim TempLongVar As Long

        ' Saving is blocked in display mode and while the receipt number box has focus.
        If KeyCode = System.Windows.Forms.Keys.S And Shift = 2 And byteOperation <> GC__DISPLAY And Me.ActiveControl.Name <> txtReceiptNumber.Name Then
            SaveData()
        ElseIf KeyCode = System.Windows.Forms.Keys.D And Shift = 2 And byteOperation <> GC__ADDNEW Then     'delete all data ctrl+d
            ' Ctrl+D switches the mode to delete before calling SaveData, so SaveData runs the
            ' delete path.
            byteOperation = GC__DELETE
            txtOperation.Text = "DELETE"
            SaveData()
        ElseIf KeyCode = System.Windows.Forms.Keys.C And Shift = 2 And byteOperation = GC__MODIFY Then
            CancelVoucher()
        ElseIf KeyCode = System.Windows.Forms.Keys.F And Shift = 2 And byteOperation = GC__ADDNEW And Me.ActiveControl.Name = txtRegistrationNumber.Name Then     'Registrtion Nuber ctrl+f
            ShowFindAndSetRegistrationNo(txtRegistrationNumber)
        ElseIf KeyCode = System.Windows.Forms.Keys.PageUp Then     'PageUP   (Goes to Previous Record)
            eventArgs.SuppressKeyPress = True
            TempLongVar = PreVoucherNumber()
            ' A result of 0 means no earlier receipt is visible to this user, so the form closes
            ' and reopens as a blank new receipt.
            If TempLongVar > 0 Then
                ' The registration box is cleared before ShowVoucher fills the form from the
                ' stored voucher.
                txtRegistrationNumber.Text = ""
                ShowVoucher(TempLongVar)
            Else
                Me.Close()
                ShowFeeReceipt_Gen(GC__ADDNEW, 0, 0)

            End If

        ElseIf KeyCode = System.Windows.Forms.Keys.PageDown Then     'PageDown   (Goes to Next Record)
            eventArgs.SuppressKeyPress = True
            TempLongVar = NextVoucherNumber()
            ' Same rule as PageUp: 0 means no later receipt, so a fresh add-mode form replaces
            ' this one.
            If TempLongVar > 0 Then
                txtRegistrationNumber.Text = ""
                ShowVoucher(TempLongVar)
            Else
                Me.Close()
                ShowFeeReceipt_Gen(GC__ADDNEW, 0, 0)
            End If

        End If

    End Sub

    Private Function NewVSrNo(ByVal BookNo As Byte) As Long
        'Finds out the voucher sr no
        Dim conTmp As New OleDbConnection
        Dim cmdTmp As OleDbCommand
        Dim tmpLvSQLStr As String

        conTmp.ConnectionString = ConString
        conTmp.Open()

        ' Serials are counted separately for each financial year, voucher type and book. With no
        ' rows the result is DBNull, so the first serial is 1; a maximum of 14 gives 15.
        tmpLvSQLStr = "Select Max(VSrNo) From P_FeeVoucher Where FinYearCode=" & G__CUR_FINYEARCODE & " And V_Type=" & byteV_TYPE & " And BookNo=" & BookNo & ""
        cmdTmp = New OleDbCommand(tmpLvSQLStr, conTmp)
        If cmdTmp.ExecuteScalar.ToString = "" Then
            lngNewVNo = 0
        Else
            lngNewVNo = cmdTmp.ExecuteScalar
        End If
        lngNewVNo = lngNewVNo + 1
        ' The result also passes through the form field lngNewVNo, so that field holds the new
        ' serial after the call.
        NewVSrNo = lngNewVNo
        cmdTmp = Nothing

        conTmp.Close()
    End Function

    Private Function NextVoucherNumber() As Long
        ' Get Next Voucher Number
        Dim conTmp As New OleDbConnection
        Dim cmdTmp As OleDbCommand
        Dim tmpLvSQLStr As String
        Dim tmpLNextRecord As Long

        conTmp.ConnectionString = ConString

        ' User type "A" steps through every user's receipts; other users see only receipts with
        ' their own UserCode.
        If Trim(G__CURRENT_UTYPE) = "A" Then
            tmpLvSQLStr = "Select Min(V_No) From P_FeeVoucher Where V_Type=" & byteV_TYPE & " And V_No>? "
            cmdTmp = New OleDbCommand(tmpLvSQLStr, conTmp)
            ' OleDb binds ? placeholders by position, so the parameters must be added in the order
            ' the placeholders appear: UserCode first, then V_No. The receipt number box must hold
            ' a number, because CLng is applied to it.
            cmdTmp.Parameters.Add(New OleDb.OleDbParameter("@V_No", CLng(txtReceiptNumber.Text)))
        Else
            tmpLvSQLStr = "Select Min(V_No) From P_FeeVoucher Where V_Type=" & byteV_TYPE & " And UserCode=? And V_No>? "
            cmdTmp = New OleDbCommand(tmpLvSQLStr, conTmp)
            cmdTmp.Parameters.Add(New OleDb.OleDbParameter("@UserCode", G__CURRENT_UID))
            cmdTmp.Parameters.Add(New OleDb.OleDbParameter("@V_No", CLng(txtReceiptNumber.Text)))
        End If

        conTmp.Open()
        ' The smallest V_No above the current one is the next receipt; DBNull, when none exists,
        ' becomes 0 for the caller.
        If cmdTmp.ExecuteScalar.ToString = "" Then
            tmpLNextRecord = 0
        Else
            tmpLNextRecord = cmdTmp.ExecuteScalar
        End If
        cmdTmp = Nothing
        NextVoucherNumber = tmpLNextRecord
        conTmp.Close()
    End Function

    Private Function PreVoucherNumber() As Long
        ' Get Previous Voucher Number
        Dim conTmp As New OleDbConnection
        Dim cmdTmp As OleDbCommand
        Dim tmpLvSQLStr As String
        Dim tmpLPreRecord As Long

        conTmp.ConnectionString = ConString

        If Trim(G__CURRENT_UTYPE) = "A" Then
            ' This mirrors NextVoucherNumber, but takes the largest V_No below the current
            ' receipt, with the same user filter and parameter order.
            tmpLvSQLStr = "Select Max(V_No) From P_FeeVoucher Where V_Type=" & byteV_TYPE & " And V_No<? "
            cmdTmp = New OleDbCommand(tmpLvSQLStr, conTmp)
            cmdTmp.Parameters.Add(New OleDb.OleDbParameter("@V_No", CLng(txtReceiptNumber.Text)))
        Else
            tmpLvSQLStr = "Select Max(V_No) From P_FeeVoucher Where V_Type=" & byteV_TYPE & " And UserCode=? And V_No<? "
            cmdTmp = New OleDbCommand(tmpLvSQLStr, conTmp)
            cmdTmp.Parameters.Add(New OleDb.OleDbParameter("@UserCode", G__CURRENT_UID))
            cmdTmp.Parameters.Add(New OleDb.OleDbParameter("@V_No", CLng(txtReceiptNumber.Text)))
        End If

        conTmp.Open()
        If cmdTmp.ExecuteScalar.ToString = "" Then
            tmpLPreRecord = 0
        Else
            tmpLPreRecord = cmdTmp.ExecuteScalar
        End If
        cmdTmp = Nothing
        PreVoucherNumber = tmpLPreRecord
        conTmp.Close()
    End Function

    Private Sub txtReceiptNumber_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtReceiptNumber.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' GetDigit checks the key against unsigned-integer input and may set KeyAscii to 0; a
        ' zeroed key is marked handled so it never reaches the box. The serial, book and
        ' registration boxes below filter keys the same way.
        GetDigit(txtReceiptNumber.Text, KeyAscii, Mode.Unsignedint)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub txtVSrNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtVSrNo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        GetDigit(txtVSrNo.Text, KeyAscii, Mode.Unsignedint)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtBookNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtBookNo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        GetDigit(txtBookNo.Text, KeyAscii, Mode.Unsignedint)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtBookNo_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBookNo.LostFocus
        ' The existence check runs first, so a book and serial that match a stored voucher load
        ' that voucher before the serial is recomputed.
        CheckExistanceOfVoucher()
        '---
        Dim bk As Byte
        ' Byte.TryParse accepts only 0 to 255, so a book number such as 300, or a blank box,
        ' leaves the serial unchanged.
        If byteOperation = GC__ADDNEW AndAlso Byte.TryParse(Trim(txtBookNo.Text), bk) Then
            txtVSrNo.Text = NewVSrNo(bk)
        End If
    End Sub

    Private Sub txtVSrNo_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtVSrNo.LostFocus
        CheckExistanceOfVoucher()
    End Sub

    Private Sub CheckExistanceOfVoucher()
        Dim TmpLV_No As Long

        ' Both book and serial must be non-blank. A nonzero result from GetFeeVnoBySrNo means a
        ' voucher already uses that pair in this financial year, and the form switches to it.
        If Trim(txtBookNo.Text) <> "" And Trim(txtVSrNo.Text) <> "" Then
            TmpLV_No = GetFeeVnoBySrNo(G__CUR_FINYEARCODE, byteV_TYPE, txtBookNo.Text, txtVSrNo.Text)
            If TmpLV_No <> 0 Then
                txtReceiptNumber.Text = TmpLV_No
                ShowVoucher(TmpLV_No)
            End If
        End If
    End Sub

    Private Sub txtRegistrationNumber_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRegistrationNumber.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        GetDigit(txtRegistrationNumber.Text, KeyAscii, Mode.Unsignedint)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtRegistrationNumber_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRegistrationNumber.LostFocus
        If Trim(txtRegistrationNumber.Text) <> "" Then
            Dim TmpLI_InstNo As Byte
            ' The due installment is found from the student's part sequence in the current
            ' session. When none is due (0), PrintInfo gets 0 in place of an installment number.
            TmpLI_InstNo = FindDueInstallmentOfStudent(txtRegistrationNumber.Text, GetPartSeqNoOfStudent(txtRegistrationNumber.Text, G__CUR_SESSIONCODE), byteV_TYPE, 0)
            If TmpLI_InstNo > 0 Then
                PrintInfo(txtRegistrationNumber.Text, TmpLI_InstNo)
            Else
                PrintInfo(txtRegistrationNumber.Text, 0)
            End If
        End If
    End Sub

    Private Sub cmbInstallment_SelectedValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbInstallment.SelectedValueChanged

        ' While tmpFlag is set, selection changes are ignored, so setting the combo in code does
        ' not trigger a lookup.
        If Not tmpFlag Then
            ' The selected installment description is turned back into its number for the current
            ' course and part, and the applicant's details are redrawn for it.
            NextInstallmentNo = GetInstallmentNoToDesc(G__CUR_SESSIONCODE, byteV_TYPE, strCourseCode, bytePartSeqNo, Trim(cmbInstallment.Text))
            PrintInfo(txtRegistrationNumber.Text, NextInstallmentNo)
        End If

    End Sub

    Private Sub cmbToInstallment_SelectedValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbToInstallment.SelectedValueChanged
        ' Uses the same tmpFlag guard, and redraws from the cmbInstallment text.
        If Not tmpFlag Then
            NextInstallmentNo = GetInstallmentNoToDesc(G__CUR_SESSIONCODE, byteV_TYPE, strCourseCode, bytePartSeqNo, Trim(cmbInstallment.Text))
            PrintInfo(txtRegistrationNumber.Text, NextInstallmentNo)
        End If

    End Sub

End Class
