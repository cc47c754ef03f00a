' A form for entering, changing, deleting and browsing one ledger transaction per number within
' the current financial year, stored in P_LedgerTransaction, plus an optional cheque or DD row in
' P_ChequeDDInfo. The caller sets byteOperation and lngVoucherNumber before the form loads. Load
' then fills the pick lists and, except for a new entry, calls ShowVoucher, which fills the
' controls and may switch the mode between MODIFY and DISPLAY. Keyboard handlers save, delete and
' step between numbers. SaveData checks permissions and inputs, asks for confirmation, then
' deletes and reinserts rows inside one database transaction before reopening the form as a new
' entry. Each database method opens and closes its own OleDb connection from
' DatabaseLibrary.ConString, so no connection is shared between calls.
Imports CommonLibrary
Imports DatabaseLibrary
Imports ModuleLinkLibrary

Public Class frmLedgerTransaction
    ''' <summary>
    ''' Permission flags for this screen; SaveData and ShowVoucher compare Display, AddNew, Modify
    ''' and Delete against "Y" before acting.
    ''' </summary>
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(1010)

    ''' <summary>
    ''' Public so the opening code can set it before Load runs; ShowVoucher, the Ctrl+D handler and
    ''' SaveData also change it after the form is open.
    ''' </summary>
    Public byteOperation As Byte                '1=New, 2=Update, 3=Delete, 4=Locked, 5=Display, 6=Search
    ''' <summary>
    ''' Number of the voucher Load shows when the mode is not new; it is ignored for a new entry.
    ''' </summary>
    Public lngVoucherNumber As Long
    ''' <summary>
    ''' Set to 201 in Load and written into VType, so this form reads and deletes only its own
    ''' cheque rows in P_ChequeDDInfo.
    ''' </summary>
    Dim byteV_TYPE As Byte
    Dim byteSessionCode As Byte
    Dim strUserCode As String
    Dim strUserName As String
    ''' <summary>
    ''' "N" for a new entry, otherwise copied from the loaded record; it is saved back unchanged and
    ''' decides whether a disabled bank amount is kept.
    ''' </summary>
    Dim IsAutoPosted As String
    ''' <summary>
    ''' Written only by NewVSrNo; the navigation handler declares its own local of the same name, so
    ''' it never touches this field.
    ''' </summary>
    Dim lngNewVNo As Long


    ''' <summary>
    ''' Load runs all its queries on one connection opened here. The reader loops are not closed
    ''' before the next command runs on the same connection, so the provider has to accept that.
    ''' </summary>
    Private Sub frmLedgerTransaction_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim objConnection As Object = New System.Data.OleDb.OleDbConnection
        Dim objCommand As Data.OleDb.OleDbCommand
        Dim objDataReader As Data.OleDb.OleDbDataReader

        ' Open Database Connection
        objConnection.ConnectionString = DatabaseLibrary.ConString
        objConnection.Open()

        ' Makes the form a child window of the main MDI window.
        Me.MdiParent = My.Forms.MDIParent1

        'Determine & Show Voucher Type
        byteV_TYPE = 201

        'Getting Post Permission
        IsAutoPosted = "N"
        ' For a new entry IsAutoPosted is "N", so the label reads "No" until ShowVoucher loads a
        ' record.
        lblAutoPosted.Text = "Is Posted By Vouchers? " & IIf(Trim(IsAutoPosted) = "Y", "Yes", "No")

        'Show Current Date
        dtVoucherDate.Text = G__CUR_DATE
        If Trim(G__VOUCHER_DATE_POLICY) = "SameAsCurDate" Then
        End If
        'Show User Identity
        strUserCode = G__CURRENT_UID
        strUserName = G__CURRENT_UNAME
        ' The user shown here owns a new entry; ShowVoucher replaces it with the record's owner.
        txtUser.Text = Trim(strUserName) & " (" & Trim(strUserCode) & ")"

        'Fill Ledger ID
        objCommand = New Data.OleDb.OleDbCommand("Select LedgerID From P_Ledgers", objConnection)
        objDataReader = objCommand.ExecuteReader
        ' Clearing first keeps the list from growing if Load's fill runs again on the same
        ' control.
        cmbLedgerID.Items.Clear()
        Do While objDataReader.Read
            cmbLedgerID.Items.Add(Trim(objDataReader.GetString(0)))

        Loop
        objCommand = Nothing
        objDataReader = Nothing

        'Show Operation
        If byteOperation = GC__ADDNEW Then
            txtOperation.Text = "NEW"
        ElseIf byteOperation = GC__MODIFY Then
            txtOperation.Text = "MODIFY"
            ' ShowVoucher sets the mode to MODIFY when the number exists, or to DISPLAY when the
            ' current user may not change it.
            ShowVoucher(lngVoucherNumber)
        ElseIf byteOperation = GC__DELETE Then
            txtOperation.Text = "DELETE"
            ShowVoucher(lngVoucherNumber)
            ' After ShowVoucher finds the record the mode reads MODIFY, so DELETE is put back
            ' here. If ShowVoucher set DISPLAY, for example for a record locked by date, the mode
            ' stays DISPLAY and a delete cannot happen.
            If byteOperation = GC__MODIFY Then
                byteOperation = GC__DELETE
                txtOperation.Text = "DELETE"
            End If
        Else
            txtOperation.Text = "DISPLAY"
            ShowVoucher(lngVoucherNumber)
            ' Any other requested mode falls here; whatever ShowVoucher set, the form is forced
            ' back to read only, and the number box stays enabled so the user can type another
            ' number.
            byteOperation = GC__DISPLAY
            txtOperation.Text = "DISPLAY"
            txtTransNo.Enabled = True
        End If

        ' Bank names and payees come from earlier cheque rows, so the combos offer past values;
        ' nothing here clears them first.
        objCommand = New Data.OleDb.OleDbCommand("Select Distinct BankName From P_ChequeDDInfo Order By BankName", objConnection)
        objDataReader = objCommand.ExecuteReader
        Do While objDataReader.Read
            cmbBankName.Items.Add(objDataReader.GetString(0))
        Loop
        objCommand = Nothing
        objDataReader = Nothing

        objCommand = New Data.OleDb.OleDbCommand("Select Distinct InFavorOf From P_ChequeDDInfo Order By InFavorOf", objConnection)
        objDataReader = objCommand.ExecuteReader
        Do While objDataReader.Read
            cmbFavorof.Items.Add(objDataReader.GetString(0))
        Loop
        objCommand = Nothing
        objDataReader = Nothing

        ' Only a new entry gets a proposed number here. It is for display only, because SaveData
        ' takes the real number again under a table lock.
        If byteOperation = GC__ADDNEW Then txtTransNo.Text = NewVSrNo()
        txtTransNo.Focus()


        ' Close the Connection
        objConnection.Close()
    End Sub
    ''' <summary>
    ''' Heads are rebuilt each time the ledger changes. The list holds every active head from
    ''' P_TransactionHeads, followed by the heads set up for this ledger in P_LedgerAutoDetails with
    ''' IsPostInLedger = 'Y'.
    ''' </summary>
    Private Sub FillTransHead(ByVal LedgerID As String)
        Dim objConnection As Object = New System.Data.OleDb.OleDbConnection
        Dim objCommand As Data.OleDb.OleDbCommand
        Dim objDataReader As Data.OleDb.OleDbDataReader

        ' Open Database Connection
        objConnection.ConnectionString = DatabaseLibrary.ConString
        objConnection.Open()

        'Fill Transaction Head ID
        objCommand = New Data.OleDb.OleDbCommand("Select TH_ID From P_TransactionHeads Where Active='Y'", objConnection)
        objDataReader = objCommand.ExecuteReader
        cmbHeadID.Items.Clear()
        Do While objDataReader.Read
            cmbHeadID.Items.Add(Trim(objDataReader.GetString(0)))
        Loop
        objCommand = Nothing
        objDataReader = Nothing

        objCommand = New Data.OleDb.OleDbCommand("Select TH_ID From P_LedgerAutoDetails Where IsPostInLedger='Y' And LedgerID=?", objConnection)
        ' OleDb binds "?" markers by position, so the parameter's name has no effect on which
        ' marker it fills.
        objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@LedgerID", LedgerID))
        objDataReader = objCommand.ExecuteReader
        Do While objDataReader.Read
            cmbHeadID.Items.Add(Trim(objDataReader.GetString(0)))
        Loop
        objCommand = Nothing
        objDataReader = Nothing

        ' Close the Connection
        objConnection.Close()
    End Sub
    ''' <summary>
    ''' Handles keys at form level: Escape closes the form and Enter moves focus like Tab.
    ''' </summary>
    Private Sub frmLedgerTransaction_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        'This procedure works to imitate tab when the enter key is pressed
        'This is done using the sendkey function that sends a tab character.
        Dim MyAsc As Short
        ' The character codes for Escape (27) and Enter (13) equal Keys.Escape and Keys.Enter, so
        ' a character can be compared with a Keys value.
        MyAsc = Asc(e.KeyChar)
        If MyAsc = Keys.Escape Then
            ExitPoint()
        ElseIf MyAsc = Keys.Enter And Not Me.ActiveControl.Name = cmbNarration.Name Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(MyAsc)
        If MyAsc = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Handles Ctrl+S to save, Ctrl+D to delete and PageUp or PageDown to step through numbers.
    ''' </summary>
    Private Sub frmLedgerTransaction_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'This procedure works to gives saving functionality while ctrl+s key is pressed
        Dim MyKeyCode As Short
        Dim MyShiftCode As Short
        Dim lngNewVNo As Long
        MyKeyCode = e.KeyCode
        ' KeyData keeps the modifier keys above the low 16 bits, so integer division by &H10000
        ' leaves Shift = 1, Control = 2 and Alt = 4. Ctrl+S alone gives 2; Ctrl+Shift+S gives 3
        ' and does not match.
        MyShiftCode = e.KeyData \ &H10000

        'This procedure works to gives saving functionality while ctrl+s key is pressed
        If MyKeyCode = Keys.S And MyShiftCode = 2 And byteOperation <> GC__DISPLAY Then
            e.SuppressKeyPress = True
            SaveData()

            'This procedure works to gives change to delete an existing voucher while ctrl+d key is pressed
        ElseIf MyKeyCode = Keys.D And MyShiftCode = 2 And Not byteOperation = GC__ADDNEW And byteOperation <> GC__DISPLAY Then
            byteOperation = GC__DELETE
            txtOperation.Text = "DELETE"
            e.SuppressKeyPress = True
            SaveData()

            'This procedure works to gives change to goto previous voucher while pgup key is pressed
        ElseIf MyKeyCode = Keys.PageUp Then
            e.SuppressKeyPress = True
            ' The search starts from the number in txtTransNo. A result of 0 means no earlier
            ' number exists, so the form reopens as a fresh new entry.
            lngNewVNo = PreVoucherNumber()
            If lngNewVNo > 0 Then
                ShowVoucher(lngNewVNo)
            Else
                Me.Close()
                ShowLedgerTransactionForm(GC__ADDNEW)
            End If

            'This procedure works to gives change to goto next voucher while pgdn key is pressed
        ElseIf MyKeyCode = Keys.PageDown Then
            e.SuppressKeyPress = True
            lngNewVNo = NextVoucherNumber()
            If lngNewVNo > 0 Then
                ShowVoucher(lngNewVNo)
            Else
                Me.Close()
                ShowLedgerTransactionForm(GC__ADDNEW)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Proposes max + 1 for the current financial year. An empty year gives a NULL maximum, whose
    ''' text is "", so the numbering starts at 1; with a maximum of 41 the result is 42.
    ''' </summary>
    Private Function NewVSrNo() As Long
        Dim objConnection As Object = New System.Data.OleDb.OleDbConnection
        Dim objCommand As Data.OleDb.OleDbCommand
        Dim LngNewNumber As Long

        ' Open Database Connection
        objConnection.ConnectionString = DatabaseLibrary.ConString
        objConnection.Open()

        ' The year code is joined into the SQL text, not bound as a parameter. The other
        ' year-filtered queries in this form do the same.
        objCommand = New Data.OleDb.OleDbCommand("Select Max(TransNo) From P_LedgerTransaction Where FinYearCode=" & G__CUR_FINYEARCODE & "", objConnection)

        If objCommand.ExecuteScalar.ToString = "" Then
            lngNewVNo = 0
        Else
            ' ExecuteScalar runs a second time here to read the value as a number.
            lngNewVNo = objCommand.ExecuteScalar
        End If
        lngNewVNo = lngNewVNo + 1
        LngNewNumber = lngNewVNo
        objCommand = Nothing

        ' Close the Connection
        objConnection.Close()
        NewVSrNo = LngNewNumber
    End Function
    ''' <summary>
    ''' Returns the smallest number above the one in txtTransNo, or 0 when there is none. Users
    ''' whose type is not "A" only step through their own records.
    ''' </summary>
    Private Function NextVoucherNumber() As Long
        Dim objConnection As Object = New System.Data.OleDb.OleDbConnection
        Dim objCommand As Data.OleDb.OleDbCommand
        Dim lngNewNumber As Long
        Dim lngTmpNumber As Long

        ' Open Database Connection
        objConnection.ConnectionString = DatabaseLibrary.ConString
        objConnection.Open()

        If Trim(G__CURRENT_UTYPE) = "A" Then
            objCommand = New Data.OleDb.OleDbCommand("Select Min(TransNo) From P_LedgerTransaction Where FinYearCode=" & G__CUR_FINYEARCODE & " And TransNo>? ", objConnection)
            ' Val turns a blank box into 0, so from an empty box the search starts below every
            ' number.
            objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@TransNo", Val(txtTransNo.Text)))
        Else
            objCommand = New Data.OleDb.OleDbCommand("Select Min(TransNo) From P_LedgerTransaction Where FinYearCode=" & G__CUR_FINYEARCODE & " And UserCode=? And TransNo>? ", objConnection)
            ' With positional "?" markers, UserCode must be added before TransNo to match the
            ' order in the SQL.
            objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@UserCode", G__CURRENT_UID))
            objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@TransNo", Val(txtTransNo.Text)))

        End If
        If objCommand.ExecuteScalar.ToString = "" Then
            lngTmpNumber = 0
        Else
            lngTmpNumber = objCommand.ExecuteScalar
        End If
        objCommand = Nothing
        lngNewNumber = lngTmpNumber

        ' Close the Connection
        objConnection.Close()
        NextVoucherNumber = lngNewNumber
    End Function
    ''' <summary>
    ''' The mirror of NextVoucherNumber: it returns the largest number below the current one, or 0
    ''' when there is none, with the same filter by user type.
    ''' </summary>
    Private Function PreVoucherNumber() As Long
        Dim objConnection As Object = New System.Data.OleDb.OleDbConnection
        Dim objCommand As Data.OleDb.OleDbCommand
        Dim lngNewNumber As Long
        Dim lngTmpNumber As Long

        ' Open Database Connection
        objConnection.ConnectionString = DatabaseLibrary.ConString
        objConnection.Open()

        If Trim(G__CURRENT_UTYPE) = "A" Then
            objCommand = New Data.OleDb.OleDbCommand("Select Max(TransNo) From P_LedgerTransaction Where FinYearCode=" & G__CUR_FINYEARCODE & " And TransNo<? ", objConnection)
            objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@TransNo", Val(txtTransNo.Text)))
        Else
            objCommand = New Data.OleDb.OleDbCommand("Select Max(TransNo) From P_LedgerTransaction Where FinYearCode=" & G__CUR_FINYEARCODE & " And UserCode=? And TransNo<? ", objConnection)
            objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@UserCode", G__CURRENT_UID))
            objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@TransNo", Val(txtTransNo.Text)))

        End If
        If objCommand.ExecuteScalar.ToString = "" Then
            lngTmpNumber = 0
        Else
            lngTmpNumber = objCommand.ExecuteScalar
        End If
        objCommand = Nothing
        lngNewNumber = lngTmpNumber

        ' Close the Connection
        objConnection.Close()
        PreVoucherNumber = lngNewNumber
    End Function

    ''' <summary>
    ''' Only unsigned whole numbers are kept. After GetDigit, a code of 0 is treated as a rejected
    ''' key and marked handled, so it never reaches the box.
    ''' </summary>
    Private Sub txtTransNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTransNo.KeyPress
        Dim MyAsc As Short
        MyAsc = Asc(e.KeyChar)
        GetDigit(txtTransNo.Text, MyAsc, Mode.Unsignedint)
        e.KeyChar = Chr(MyAsc)
        If MyAsc = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' When the user leaves the number box, a number that exists in the current year is loaded. A
    ''' number that does not exist is left as typed, with no message.
    ''' </summary>
    Private Sub txtTransNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTransNo.LostFocus
        Dim objConnection As Object = New System.Data.OleDb.OleDbConnection
        Dim objCommand As Data.OleDb.OleDbCommand
        Dim objDataReader As Data.OleDb.OleDbDataReader

        ' Open Database Connection
        objConnection.ConnectionString = DatabaseLibrary.ConString
        objConnection.Open()


        'Old And Unauthorized Records Are Not Displayed But New Records Can Be Saved With This VoucherNumber When Saving Is Invoked
        If Not Trim(txtTransNo.Text) = "" Then
            objCommand = New Data.OleDb.OleDbCommand("Select TransNo From P_LedgerTransaction Where TransNo=? And FinYearCode=" & G__CUR_FINYEARCODE & " ", objConnection)
            objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@TransNo", Val(txtTransNo.Text)))
            objDataReader = objCommand.ExecuteReader
            If objDataReader.Read Then
                ' The text is converted to Long for ShowVoucher; the digit filter on the box keeps
                ' it numeric.
                ShowVoucher(txtTransNo.Text)
            End If
            objCommand = Nothing
            objDataReader = Nothing
        End If
        ' Close the Connection
        objConnection.Close()
    End Sub
    ''' <summary>
    ''' Bank and cash amounts allow an unsigned decimal; rejected keys are dropped the same way as
    ''' in the number box.
    ''' </summary>
    Private Sub txtAmountBank_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAmountBank.KeyPress
        Dim MyAsc As Short
        MyAsc = Asc(e.KeyChar)
        GetDigit(txtAmountBank.Text, MyAsc, Mode.UnsignedFloat)
        e.KeyChar = Chr(MyAsc)
        If MyAsc = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtAmountCash_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAmountCash.KeyPress
        Dim MyAsc As Short
        MyAsc = Asc(e.KeyChar)
        GetDigit(txtAmountCash.Text, MyAsc, Mode.UnsignedFloat)
        e.KeyChar = Chr(MyAsc)
        If MyAsc = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Choosing a ledger loads that ledger's earlier narrations as suggestions, shows its
    ''' description with its account number, and then rebuilds the head list for it.
    ''' </summary>
    Private Sub cmbLedgerID_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLedgerID.SelectedValueChanged
        Dim objConnection As Object = New System.Data.OleDb.OleDbConnection
        Dim objCommand As Data.OleDb.OleDbCommand
        Dim objDataReader As Data.OleDb.OleDbDataReader

        ' Open Database Connection
        objConnection.ConnectionString = DatabaseLibrary.ConString
        objConnection.Open()

        objCommand = New Data.OleDb.OleDbCommand("Select Distinct Narration From P_LedgerTransaction Where LedgerID=? Order By Narration", objConnection)
        ' Narrations are filtered by ledger only, across all financial years.
        objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@LedgerID", Trim(cmbLedgerID.Text)))
        objDataReader = objCommand.ExecuteReader
        cmbNarration.Items.Clear()
        Do While objDataReader.Read
            cmbNarration.Items.Add(Trim(objDataReader.GetString(0)))

        Loop
        objCommand = Nothing
        objDataReader = Nothing

        ' Close the Connection
        objConnection.Close()
        txtLedgerSesc.Text = Trim(GetLedgerDescToID(cmbLedgerID.Text)) + " (" + Trim(GetLedgerAccountNo(cmbLedgerID.Text)) + ")"
        ' Runs after the connection is closed; FillTransHead opens its own.
        FillTransHead(cmbLedgerID.Text)
    End Sub

    ''' <summary>
    ''' The head-only lookup is tried first. If it gives a blank, the lookup is repeated with the
    ''' ledger as well, which suits heads that came from the ledger-specific list.
    ''' </summary>
    Private Sub cmbHeadID_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbHeadID.SelectedValueChanged
        txtHeadDesc.Text = GetTH_DescToTH_ID(cmbHeadID.Text)
        If Trim(txtHeadDesc.Text) = "" Then
            txtHeadDesc.Text = GetTH_DescToTH_ID(cmbHeadID.Text, cmbLedgerID.Text)
        End If
    End Sub
    Private Sub cmbNarration_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNarration.KeyPress
        Dim MyAsc As Short
        MyAsc = Asc(e.KeyChar)

        ' Enter in the narration box saves directly; the form-level handler does not turn it into
        ' Tab here.
        If MyAsc = Keys.Enter Then
            SaveData()
        End If
    End Sub

    ''' <summary>
    ''' Loads one transaction by number and financial year into the controls, sets the form's mode
    ''' for it, and then loads its cheque or DD details.
    ''' </summary>
    Private Sub ShowVoucher(ByVal VoucherNumber As Long)
        If Not Perm.Display = "Y" Then
            MsgBox("You are not authorised to display the ledger transaction.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim objConnection As Object = New System.Data.OleDb.OleDbConnection
        Dim objCommand As Data.OleDb.OleDbCommand
        Dim objDataReader As Data.OleDb.OleDbDataReader

        ' Open Database Connection
        objConnection.ConnectionString = DatabaseLibrary.ConString
        objConnection.Open()

        ' Column order here fixes the ordinals read below, 0 through 10; adding or moving a column
        ' means renumbering those reads.
        objCommand = New Data.OleDb.OleDbCommand("Select TransNo,TransDate,TransType,LedgerID,Head_ID,AmountBank,AmountCash,VoucherDescription,UserCode,Narration,IsAutoPosted From P_LedgerTransaction Where TransNo=" & VoucherNumber & " And FinYearCode=" & G__CUR_FINYEARCODE & " ", objConnection)
        objDataReader = objCommand.ExecuteReader
        If objDataReader.Read Then
            byteOperation = GC__MODIFY
            txtOperation.Text = "MODIFY"
            txtTransNo.Enabled = False
            ' txtTransNo must hold the loaded number before SetCheqDdDetails runs, because that
            ' method reads its key from this box.
            txtTransNo.Text = objDataReader.GetInt64(0)
            dtVoucherDate.Text = objDataReader.GetDateTime(1)
            If Trim(objDataReader.GetString(2)) = "IN" Then
                rdbIn.Checked = True
            Else
                rdbOut.Checked = True
            End If
            cmbLedgerID.Text = Trim(objDataReader.GetString(3))
            ' Unlike the ledger change handler, this shows the description without the account
            ' number.
            txtLedgerSesc.Text = GetLedgerDescToID(objDataReader.GetString(3))
            cmbHeadID.Text = Trim(objDataReader.GetString(4))
            txtHeadDesc.Text = GetTH_DescToTH_ID(objDataReader.GetString(4))
            If Trim(txtHeadDesc.Text) = "" Then
                txtHeadDesc.Text = GetTH_DescToTH_ID(objDataReader.GetString(4), objDataReader.GetString(3))
            End If
            txtAmountBank.Text = objDataReader.GetDouble(5)
            txtAmountCash.Text = objDataReader.GetDouble(6)
            txtBillDesc.Text = objDataReader.GetString(7)
            strUserCode = objDataReader.GetString(8)
            strUserName = GetUserNameToCode(strUserCode)
            txtUser.Text = Trim(strUserName) & " (" & Trim(strUserCode) & ")"

            cmbNarration.Text = Trim(objDataReader.GetString(9))
            IsAutoPosted = Trim(objDataReader.GetString(10))

            lblAutoPosted.Text = "Is Posted By Vouchers? " & IIf(Trim(IsAutoPosted) = "Y", "Yes", "No")

            ' Users other than ADMIN get read-only access when the date is on or before the admin
            ' lock date, or when the record belongs to another user. For example, user U1 opening
            ' a record saved by U2 sees it in DISPLAY.
            If Trim(G__CURRENT_UID) <> "ADMIN" AndAlso (objDataReader.GetDateTime(1) <= G__ADMIN_LOCK_DATE Or Not Trim(G__CURRENT_UID) = Trim(objDataReader.GetString(8))) Then
                byteOperation = GC__DISPLAY
                txtOperation.Text = "DISPLAY"
                txtTransNo.Enabled = True
            End If

            objCommand = Nothing
            objDataReader = Nothing
            ' Cheque details come from a separate query on a new connection, after this record has
            ' been read.
            SetCheqDdDetails()
        Else
            ' An unknown number leaves the mode and the fields as they were and returns focus to
            ' the number box.
            MsgBox("Invalid Transaction Number.", MsgBoxStyle.Critical)
            txtTransNo.Focus()
            objCommand = Nothing
            objDataReader = Nothing
            ' Close the Connection
            objConnection.Close()
            Exit Sub
        End If

        objCommand = Nothing
        objDataReader = Nothing

        ' Close the Connection
        objConnection.Close()
    End Sub
    Private Sub ExitPoint()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Saves, changes or deletes according to byteOperation. It checks permissions, validates
    ''' inputs, asks for confirmation, and then makes every change in one database transaction.
    ''' </summary>
    Private Sub SaveData()
        If Not Perm.AddNew = "Y" And byteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new ledger transaction.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Not Perm.Modify = "Y" And byteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify ledger transaction.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Not Perm.Delete = "Y" And byteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete ledger transaction.", MsgBoxStyle.Information)
            Exit Sub
        End If


        ' DISPLAY never writes. This check comes after the permission checks, which never match
        ' DISPLAY.
        If byteOperation = GC__DISPLAY Then Exit Sub

        Dim objConnection As Object = New System.Data.OleDb.OleDbConnection
        Dim objCommand As Data.OleDb.OleDbCommand
        Dim lngNewSr As Long
        Dim objTransaction As System.Data.OleDb.OleDbTransaction
        Dim ex As Exception

        ' Open Database Connection
        objConnection.ConnectionString = DatabaseLibrary.ConString
        objConnection.Open()

        ' Each validation failure closes the connection before leaving, so no connection stays
        ' open.
        If Trim(txtTransNo.Text) = "" Then
            MsgBox("Transaction Number Should Not Be Blank.", MsgBoxStyle.Critical)
            txtTransNo.Focus()
            ' Close the Connection
            objConnection.Close()
            Exit Sub
        End If

        If Not IsVDateIsCurFinYear(dtVoucherDate.Value) Then
            MsgBox("Transaction Date Should Be Within Current Financial Year.", MsgBoxStyle.Critical)
            dtVoucherDate.Focus()
            ' Close the Connection
            objConnection.Close()
            Exit Sub
        End If

        If Trim(cmbLedgerID.Text) = "" Then
            MsgBox("Ledger ID Should Not Be Blank.", MsgBoxStyle.Critical)
            cmbLedgerID.Focus()
            ' Close the Connection
            objConnection.Close()
            Exit Sub
        End If

        If Trim(cmbHeadID.Text) = "" Then
            MsgBox("Transaction Head ID Should Not Be Blank.", MsgBoxStyle.Critical)
            cmbHeadID.Focus()
            ' Close the Connection
            objConnection.Close()
            Exit Sub
        End If

        ' At least one amount must be filled; which amount is stored is decided by the enabled
        ' rules at insert time.
        If Trim(txtAmountBank.Text) = "" And Trim(txtAmountCash.Text) = "" Then
            MsgBox("Transaction Amount Should Not Be Blank.", MsgBoxStyle.Critical)
            txtAmountBank.Focus()
            ' Close the Connection
            objConnection.Close()
            Exit Sub
        End If

        ' ShowQuit asks for confirmation for the current operation, and its answer is read from
        ' MYQUIT.
        ShowQuit(byteOperation)
        If MYQUIT = YES Then
            'check for dates with admin lock date
            If dtVoucherDate.Value <= G__ADMIN_LOCK_DATE And Not Trim(G__CURRENT_UTYPE) = "A" Then
                MsgBox("You Can't Make Transaction Before The Admin Lock Date. Meet administrator to unlock it.", MsgBoxStyle.Critical)
                dtVoucherDate.Focus()
                ' Close the Connection
                objConnection.Close()
                Exit Sub
            End If

            'Now Starting Transaction Handling Instructions
            'Begin a new transaction
            objTransaction = objConnection.BeginTransaction

            Try
                'We want NewSr should be exclusively locked for the current user by using tablockx and holdlock.
                objCommand = New Data.OleDb.OleDbCommand("Select Max(TransNo) From P_LedgerTransaction WITH(TABLOCKX,HOLDLOCK) Where FinYearCode=" & G__CUR_FINYEARCODE & "", objConnection)
                objCommand.Transaction = objTransaction
                If objCommand.ExecuteScalar.ToString = "" Then
                    lngNewSr = 0
                Else
                    lngNewSr = objCommand.ExecuteScalar
                End If
                If byteOperation = GC__ADDNEW Then
                    ' A new entry always takes the locked max + 1, replacing the number proposed
                    ' at Load or typed by the user. For an edit or delete, the maximum read here
                    ' is not used.
                    lngNewSr = lngNewSr + 1
                    txtTransNo.Text = lngNewSr
                    objCommand = Nothing
                End If

                If byteOperation = GC__ADDNEW Then
                    strUserCode = G__CURRENT_UID
                End If

                ' Edit and delete both remove the ledger row and its cheque row first. An edit
                ' then writes both again under the same number, so the old cheque row cannot
                ' survive a switch to cash.
                If byteOperation = GC__MODIFY Or byteOperation = GC__DELETE Then
                    objCommand = New Data.OleDb.OleDbCommand("Delete From P_LedgerTransaction Where TransNo=? And FinYearCode=" & G__CUR_FINYEARCODE & " ", objConnection)
                    objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@TransNo", Val(txtTransNo.Text)))
                    objCommand.Transaction = objTransaction
                    objCommand.ExecuteNonQuery()
                    objCommand = Nothing
                    objCommand = New Data.OleDb.OleDbCommand("Delete From P_ChequeDDInfo Where FinYearCode=" & G__CUR_FINYEARCODE & " And VNo=" & Val(txtTransNo.Text) & " And VType=" & byteV_TYPE & " ", objConnection)
                    objCommand.Transaction = objTransaction
                    objCommand.ExecuteNonQuery()
                    objCommand = Nothing
                End If

                If byteOperation = GC__ADDNEW Or byteOperation = GC__MODIFY Then

                    'Insert Basic data in main table
                    objCommand = New Data.OleDb.OleDbCommand("Insert Into P_LedgerTransaction (FinYearCode,TransNo,TransDate,TransType,LedgerID,Head_ID,AmountBank,AmountCash,VoucherDescription,UserCode,Narration,IsAutoPosted) Values(?,?," & MakeDateConstForUpdt(dtVoucherDate.Value, G__DATABASE_ENV) & ",'" & IIf(rdbIn.Checked, "IN", "OUT") & "',?,?,?,?,?,?,?,?)", objConnection)
                    objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@FinYearCode", G__CUR_FINYEARCODE))
                    objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@TransNo", Val(txtTransNo.Text)))
                    objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@LedgerID", Trim(cmbLedgerID.Text)))
                    objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@Head_ID", Trim(cmbHeadID.Text)))
                    ' A blank amount, or one whose box is disabled, is stored as 0. An entry posted by
                    ' vouchers keeps its bank amount: it has no cheque row, so it shows as cash.
                    objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@AmountBank", IIf(Trim(txtAmountBank.Text) = "" Or (Not txtAmountBank.Enabled And IsAutoPosted <> "Y"), 0, txtAmountBank.Text)))
                    ' The cash amount is stored as 0 whenever its box is disabled, which
                    ' rdbCash_CheckedChanged does for cheque and DD entries.
                    objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@AmountCash", IIf(Trim(txtAmountCash.Text) = "" Or Not txtAmountCash.Enabled, 0, txtAmountCash.Text)))
                    objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@VoucherDescription", Trim(txtBillDesc.Text)))
                    ' Holds the creator for a new entry, or the owner loaded by ShowVoucher, so an
                    ' edit keeps the original owner.
                    objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@UserCode", strUserCode))
                    objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@Narration", Trim(cmbNarration.Text)))
                    objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@IsAutoPosted", Trim(IsAutoPosted)))
                    objCommand.Transaction = objTransaction
                    objCommand.ExecuteNonQuery()
                    objCommand = Nothing

                    'Insert Cheque/DD details
                    If rdbCash.Checked = False Then
                        ' A cheque or DD row is written only when Cash is not selected. PayType is
                        ' "C" for a cheque and "D" for anything else, including DD.
                        objCommand = New Data.OleDb.OleDbCommand("Insert Into P_ChequeDDInfo (FinYearCode,VType,VNo,PayType,CheqDDNo,Dated,BankName,InFavorOf) Values(?,?,?,?,?,?,?,?)", objConnection)
                        objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@FinYearCode", G__CUR_FINYEARCODE))
                        objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@VType", byteV_TYPE))
                        objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@VNo", Val(txtTransNo.Text)))
                        objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@PayType", IIf(rdbCheque.Checked, "C", "D")))
                        objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@CheqDDNo", Trim(txtCheqNo.Text)))
                        objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@Dated", dtDated.Text))
                        objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@BankName", Trim(cmbBankName.Text)))
                        objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@InFavorOf", Trim(cmbFavorof.Text)))

                        objCommand.Transaction = objTransaction
                        objCommand.ExecuteNonQuery()
                        objCommand = Nothing
                    End If


                End If


                'Commit The Transaction
                objTransaction.Commit()
                ' Close the Connection
                objConnection.Close()

            Catch ex
                'Rollback the transaction
                MsgBox(ex.Message)
                ' Both messages are shown after the rollback so nothing from this attempt stays in
                ' the database.
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                objTransaction.Rollback()
                ' Close the Connection
                objConnection.Close()
            End Try

            ' After a commit or a rollback the form closes and reopens empty in ADDNEW mode.
            Me.Close()
            ShowLedgerTransactionForm(GC__ADDNEW)

        ElseIf byteOperation = GC__DELETE Then
            ' If a delete was not confirmed, the form returns to editing the same record instead
            ' of staying in DELETE.
            byteOperation = GC__MODIFY
        End If
        ' Close the Connection
        objConnection.Close()

    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub
    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub
    ''' <summary>
    ''' Cash enables only the cash amount. Cheque and DD enable the cheque fields and only the bank
    ''' amount. Switching between Cheque and DD does not change rdbCash, so nothing runs then.
    ''' </summary>
    Private Sub rdbCash_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbCash.CheckedChanged
        If rdbCash.Checked = True Then
            lblCheqNo.Enabled = False
            lblDated.Enabled = False
            lblBank.Enabled = False
            dtDated.Enabled = False
            txtCheqNo.Enabled = False
            cmbBankName.Enabled = False
            cmbFavorof.Enabled = False
            txtAmountCash.Enabled = True
            txtAmountBank.Enabled = False
        Else
            lblCheqNo.Enabled = True
            lblDated.Enabled = True
            lblBank.Enabled = True
            dtDated.Enabled = True
            txtCheqNo.Enabled = True
            cmbBankName.Enabled = True
            cmbFavorof.Enabled = True
            txtAmountCash.Enabled = False
            txtAmountBank.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Loads the cheque or DD row for the number in txtTransNo, matched on this form's VType and
    ''' the current year. When no row exists, the entry is shown as cash.
    ''' </summary>
    Private Sub SetCheqDdDetails()
        Dim objConnection As Object = New System.Data.OleDb.OleDbConnection
        Dim objCommand As Data.OleDb.OleDbCommand
        Dim objDataReader As Data.OleDb.OleDbDataReader

        ' Open Database Connection
        objConnection.ConnectionString = DatabaseLibrary.ConString
        objConnection.Open()

        objCommand = New Data.OleDb.OleDbCommand("Select PayType,CheqDDNo,Dated,BankName,InFavorOf From P_ChequeDDInfo Where VType=" & byteV_TYPE & " And VNo=? And FinYearCode=" & G__CUR_FINYEARCODE & " ", objConnection)
        objCommand.Parameters.Add(New Data.OleDb.OleDbParameter("@VNo", Val(txtTransNo.Text)))
        objDataReader = objCommand.ExecuteReader
        If objDataReader.Read Then

            ' Any PayType other than "C" is shown as DD, the same rule SaveData uses when writing.
            If Trim(objDataReader.GetString(0)) = "C" Then
                rdbCheque.Checked = True
            Else
                rdbDD.Checked = True
            End If

            txtCheqNo.Text = objDataReader.GetString(1)
            dtDated.Value = objDataReader.GetDateTime(2)
            cmbBankName.Text = objDataReader.GetString(3)
            cmbFavorof.Text = objDataReader.GetString(4)
        Else
            ' Checking Cash when it was not already checked fires rdbCash_CheckedChanged, which
            ' disables the cheque fields and the bank amount.
            rdbCash.Checked = True
            txtCheqNo.Text = ""
            cmbBankName.Text = ""
            cmbFavorof.Text = ""

        End If

        objCommand = Nothing
        objDataReader = Nothing

        ' Close the Connection
        objConnection.Close()
    End Sub
End Class
