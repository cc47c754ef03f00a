' Handles the events of a fee receipt voucher form and reads its numbering from P_FeeVoucher. Load
' sets the voucher type, fills the lists and the grid, and picks add, modify, delete or display
' mode from byteOperation. In add mode it also assigns the next receipt number and book serial.
' Keyboard shortcuts then save, delete, cancel or step between vouchers. Lost-focus handlers load
' an existing voucher when its book and serial are typed in, or load a student's due installment.
' Every query uses byteV_TYPE, so Load must run before the other handlers.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Partial Public Class frmFeeReceipt
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' Sets up the whole form in a fixed order: list refresh, opening the connection, mode,
    ''' numbering, and finally the preset student.
    ''' </summary>
    Private Sub frmFeeReceipt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Refreshing when the environment flag is "Y" happens before the combo loops below, so
        ' they read the refreshed arrays.
        If Trim(GetEnvironment("ListHintRefresh", "**")) = "Y" Then
            setDBHindsForVouchers()
        End If

        Dim ocn As OleDb.OleDbConnection
        Dim ocm As OleDb.OleDbCommand
        ocn = New OleDb.OleDbConnection
        ocn.ConnectionString = ConString
        ocn.Open()

        MdiParent = MDIParent1
        byteSessionCode = G__CUR_SESSIONCODE
        ' byteV_TYPE is put straight into the SQL here and in NewVSrNo, NextVoucherNumber and
        ' PreVoucherNumber, so it must be set before any of them runs.
        byteV_TYPE = 101

        ' prnMod is 2 only when the cookie reads "Ledger"; any other value, including empty, gives
        ' 1.
        If Trim(GetCoockie("VoucherPrintOn")) = "Ledger" Then
            prnMod = 2
        Else
            prnMod = 1
        End If

        ' Both loops start at index 1, so element 0 of each array never reaches the combos.
        For DBH_indx = 1 To UBound(DBH_BankName)
            cmbBankName.Items.Add(DBH_BankName(DBH_indx))
        Next

        For DBH_indx = 1 To UBound(DBH_InFevourOf)
            cmbFavorof.Items.Add(DBH_InFevourOf(DBH_indx))
        Next

        txtUser.Text = Trim(G__CURRENT_UNAME) & " (" & G__CURRENT_UID & ")"
        dtVoucherDate.Text = G__CUR_DATE

        ' Under the "SameAsCurDate" policy the date stays locked at G__CUR_DATE.
        If Trim(G__VOUCHER_DATE_POLICY) = "SameAsCurDate" Then
            dtVoucherDate.Enabled = False
        End If

        Grid.Clear()
        ' Defines twelve columns. Columns 0 to 9 carry keys and are hidden by zero width. Column
        ' 10 takes the remaining width less 300 of margin and the 2000 amount column, so a grid
        ' 8000 wide gives it 5700.
        Grid.FormatString = "SeqNo|FH_Code|FH_Type|AccountCode|||||||<Fee Heads|>Amount"
        Grid.Rows = 2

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
        Grid.ColWidth(10) = (Grid.Width - 300) - 2000
        Grid.ColWidth(11) = 2000

        TxtTemp.Text = ""
        ' Every mode except add loads the existing voucher lngVoucherNumber into the form.
        If byteOperation = GC__ADDNEW Then
            txtOperation.Text = "ADD"
            txtRegistrationNumber.Text = Trim(G_LASTREGNO)
        ElseIf byteOperation = GC__MODIFY Then
            txtOperation.Text = "MODIFY"
            ShowVoucher(lngVoucherNumber)
        ElseIf byteOperation = GC__DELETE Then
            txtOperation.Text = "DELETE"
            ShowVoucher(lngVoucherNumber)
        Else
            txtOperation.Text = "DISPLAY"
            ShowVoucher(lngVoucherNumber)
        End If

        If byteOperation = GC__ADDNEW Then
            ' The next receipt number is the highest V_No of this type plus one. Max returns null
            ' on an empty table, and its text is then "", which gives 1. A highest value of 57
            ' gives 58. ExecuteScalar runs a second time to read the value.
            ocm = New OleDb.OleDbCommand("Select Max(V_No) From P_FeeVoucher Where V_Type=" & byteV_TYPE & " ", ocn)
            If ocm.ExecuteScalar().ToString = "" Then
                lngNewVNo = 0
            Else
                lngNewVNo = ocm.ExecuteScalar()
            End If
            lngNewVNo = lngNewVNo + 1
            txtReceiptNumber.Text = lngNewVNo
            ocm = Nothing

            ' A new receipt starts in book 1 at that book's next serial.
            txtBookNo.Text = 1
            txtVSrNo.Text = NewVSrNo(txtBookNo.Text)
        End If

        txtRegistrationNumber.Focus()

        ocn.Close()

        ' A registration number passed in from outside loads that student with installment 0 and
        ' locks the box against edits.
        If lngRegistrationNumber > 0 Then
            txtRegistrationNumber.Text = lngRegistrationNumber
            PrintInfo(txtRegistrationNumber.Text, 0)
            txtRegistrationNumber.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Escape leaves through ExitPoint. Enter moves to the next control like Tab, except inside
    ''' TxtTemp, where Enter is left alone.
    ''' </summary>
    Private Sub frmFeeReceipt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = Keys.Escape Then
            ExitPoint()
        ElseIf KeyAscii = Keys.Enter And Not ActiveControl.Name = TxtTemp.Name Then
            SendKeys.Send("{TAB}")

        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub frmFeeReceipt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)
        ' Dividing KeyData by &H10000 moves the modifier bits down, so Control alone gives 2 and
        ' Ctrl+Shift gives 3, which the shortcuts below do not accept.
        Dim Shift As Short = CShort(e.KeyData \ &H10000)

        ' Ctrl+S saves in any mode but display, and not while the receipt number box has focus.
        If KeyCode = System.Windows.Forms.Keys.S And Shift = 2 And Not byteOperation = GC__DISPLAY And Not ActiveControl.Name = txtReceiptNumber.Name Then
            SaveData()
        ElseIf KeyCode = System.Windows.Forms.Keys.D And Shift = 2 And Not byteOperation = GC__ADDNEW Then
            byteOperation = GC__DELETE
            txtOperation.Text = "DELETE"
            SaveData()
        ElseIf KeyCode = System.Windows.Forms.Keys.C And Shift = 2 And byteOperation = GC__MODIFY Then
            CancelVoucher()

        ElseIf KeyCode = System.Windows.Forms.Keys.F And Shift = 2 And byteOperation = GC__ADDNEW And ActiveControl.Name = txtRegistrationNumber.Name Then
            ShowFindAndSetRegistrationNo(txtRegistrationNumber)

        ElseIf KeyCode = System.Windows.Forms.Keys.PageUp Then
            e.SuppressKeyPress = True
            Dim tmp As Long = PreVoucherNumber()
            If tmp > 0 Then
                txtRegistrationNumber.Text = ""
                ShowVoucher(tmp)
            Else
                Me.Close()
                ShowFeeReceipt(GC__ADDNEW, 0, 0)
            End If

        ElseIf KeyCode = System.Windows.Forms.Keys.PageDown Then
            e.SuppressKeyPress = True
            Dim tmp As Long = NextVoucherNumber()
            If tmp > 0 Then
                txtRegistrationNumber.Text = ""
                ShowVoucher(tmp)
            Else
                Me.Close()
                ShowFeeReceipt(GC__ADDNEW, 0, 0)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns the highest VSrNo plus one within the current financial year, this voucher type and
    ''' the given book, or 1 when the book is empty. Book 2 at serial 14 gives 15. It also
    ''' overwrites lngNewVNo.
    ''' </summary>
    Private Function NewVSrNo(ByVal BookNo As Byte) As Long
        Dim ocn As OleDb.OleDbConnection
        Dim ocm As OleDb.OleDbCommand
        ocn = New OleDb.OleDbConnection
        ocn.ConnectionString = ConString
        ocn.Open()

        ocm = New OleDb.OleDbCommand("Select Max(VSrNo) From P_FeeVoucher Where FinYearCode=" & G__CUR_FINYEARCODE & " And V_Type=" & byteV_TYPE & " And BookNo=" & BookNo & "", ocn)
        If ocm.ExecuteScalar().ToString = "" Then
            lngNewVNo = 0
        Else
            lngNewVNo = ocm.ExecuteScalar()
        End If
        lngNewVNo = lngNewVNo + 1
        NewVSrNo = lngNewVNo
        ocm = Nothing

        ocn.Close()
    End Function

    ''' <summary>
    ''' Returns the smallest V_No above the current receipt number, or 0 when none exists. Val turns
    ''' non-numeric text into 0, so an empty box finds the first voucher.
    ''' </summary>
    Private Function NextVoucherNumber() As Long
        Dim ocn As OleDb.OleDbConnection
        Dim ocm As OleDb.OleDbCommand
        Dim lngtmpVNo As Long
        ocn = New OleDb.OleDbConnection
        ocn.ConnectionString = ConString
        ocn.Open()

        ' User type "A" sees every voucher. Other users see only rows with their own UserCode.
        ' OleDb matches "?" by position, so UserCode must be added before V_No.
        If Trim(G__CURRENT_UTYPE) = "A" Then
            ocm = New OleDb.OleDbCommand("Select Min(V_No) From P_FeeVoucher Where V_Type=" & byteV_TYPE & " And V_No>? ", ocn)
            ocm.Parameters.Add(New OleDbParameter("@V_No", Val(txtReceiptNumber.Text)))
        Else
            ocm = New OleDb.OleDbCommand("Select Min(V_No) From P_FeeVoucher Where V_Type=" & byteV_TYPE & " And UserCode=? And V_No>? ", ocn)
            ocm.Parameters.Add(New OleDbParameter("@UserCode", G__CURRENT_UID))
            ocm.Parameters.Add(New OleDbParameter("@V_No", Val(txtReceiptNumber.Text)))
        End If
        If ocm.ExecuteScalar().ToString = "" Then
            lngtmpVNo = 0
        Else
            lngtmpVNo = ocm.ExecuteScalar
        End If

        ocm = Nothing

        NextVoucherNumber = lngtmpVNo

        ocn.Close()
    End Function

    ''' <summary>
    ''' Mirrors NextVoucherNumber with Max and "&lt;", so it returns the nearest lower V_No, or 0
    ''' when none exists.
    ''' </summary>
    Private Function PreVoucherNumber() As Long
        Dim ocn As OleDb.OleDbConnection
        Dim ocm As OleDb.OleDbCommand
        Dim lngtmpVNo As Long
        ocn = New OleDb.OleDbConnection
        ocn.ConnectionString = ConString
        ocn.Open()

        If Trim(G__CURRENT_UTYPE) = "A" Then
            ocm = New OleDb.OleDbCommand("Select Max(V_No) From P_FeeVoucher Where V_Type=" & byteV_TYPE & " And V_No<? ", ocn)
            ocm.Parameters.Add(New OleDbParameter("@V_No", Val(txtReceiptNumber.Text)))
        Else
            ocm = New OleDb.OleDbCommand("Select Max(V_No) From P_FeeVoucher Where V_Type=" & byteV_TYPE & " And UserCode=? And V_No<? ", ocn)
            ocm.Parameters.Add(New OleDbParameter("@UserCode", G__CURRENT_UID))
            ocm.Parameters.Add(New OleDbParameter("@V_No", Val(txtReceiptNumber.Text)))
        End If
        If ocm.ExecuteScalar().ToString = "" Then
            lngtmpVNo = 0
        Else
            lngtmpVNo = ocm.ExecuteScalar
        End If

        ocm = Nothing

        PreVoucherNumber = lngtmpVNo

        ocn.Close()
    End Function

    ''' <summary>
    ''' GetDigit limits typing to an unsigned integer. Any key it sets to 0 is marked handled and
    ''' never reaches the box.
    ''' </summary>
    Private Sub txtReceiptNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReceiptNumber.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtReceiptNumber.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtVSrNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVSrNo.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtVSrNo.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtBookNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBookNo.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtBookNo.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' The existence check first runs with the new book and the old serial. In add mode the serial
    ''' is then recomputed for the new book. Byte.TryParse rejects empty text or values above 255,
    ''' and the serial is then left as it was.
    ''' </summary>
    Private Sub txtBookNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBookNo.LostFocus
        CheckExistanceOfVoucher()

        Dim bk As Byte
        If byteOperation = GC__ADDNEW AndAlso Byte.TryParse(Trim(txtBookNo.Text), bk) Then
            txtVSrNo.Text = NewVSrNo(bk)
        End If

    End Sub

    Private Sub txtVSrNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVSrNo.LostFocus
        CheckExistanceOfVoucher()

    End Sub

    ''' <summary>
    ''' Runs only when both book and serial are filled in. A nonzero match fills in the receipt
    ''' number and loads that voucher over the current entry.
    ''' </summary>
    Private Sub CheckExistanceOfVoucher()
        If Not Trim(txtBookNo.Text) = "" And Not Trim(txtVSrNo.Text) = "" Then
            Dim tmp As Long = GetFeeVnoBySrNo(G__CUR_FINYEARCODE, byteV_TYPE, txtBookNo.Text, txtVSrNo.Text)

            If Not tmp = 0 Then
                txtReceiptNumber.Text = tmp
                ShowVoucher(tmp)

            End If

        End If
    End Sub

    Private Sub txtRegistrationNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegistrationNumber.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtRegistrationNumber.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Looks up the due installment for the student's part in the current session. A result of 0
    ''' means none was found, and PrintInfo then gets 0.
    ''' </summary>
    Private Sub txtRegistrationNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRegistrationNumber.LostFocus
        If Not Trim(txtRegistrationNumber.Text) = "" Then
            Dim tmp As Byte = FindDueInstallmentOfStudent(txtRegistrationNumber.Text, GetPartSeqNoOfStudent(txtRegistrationNumber.Text, G__CUR_SESSIONCODE), byteV_TYPE, 0)
            If tmp > 0 Then
                PrintInfo(txtRegistrationNumber.Text, tmp)
            Else
                PrintInfo(txtRegistrationNumber.Text, 0)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Does nothing while tmpFlag is True, so combo changes made while it is set cause no reload.
    ''' Otherwise it turns the selected installment description into a number and reloads the
    ''' student with it.
    ''' </summary>
    Private Sub cmbInstallment_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbInstallment.SelectedValueChanged
        If tmpFlag = False Then

            NextInstallmentNo = GetInstallmentNoToDesc(G__CUR_SESSIONCODE, byteV_TYPE, strCourseCode, bytePartSeqNo, Trim(cmbInstallment.Text))
            PrintInfo(txtRegistrationNumber.Text, NextInstallmentNo)
        End If


    End Sub

    ''' <summary>
    ''' Resolves the installment from cmbInstallment's text, not its own, so the result matches the
    ''' handler above.
    ''' </summary>
    Private Sub cmbToInstallment_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbToInstallment.SelectedValueChanged
        If tmpFlag = False Then

            NextInstallmentNo = GetInstallmentNoToDesc(G__CUR_SESSIONCODE, byteV_TYPE, strCourseCode, bytePartSeqNo, Trim(cmbInstallment.Text))
            PrintInfo(txtRegistrationNumber.Text, NextInstallmentNo)
        End If


    End Sub
End Class
