' Records, shows, changes, cancels and deletes form-sale receipts in P_FormSale, along with the
' cheque or draft row kept for each receipt in P_ChequeDDInfo. Load fills the lookup combo boxes
' and either proposes fresh receipt numbers or loads a saved voucher through ShowVoucher, which
' can switch the shared byteOperation to modify or display mode. The combo-box handlers and
' ShowVoucher fill module-level fields such as strCourseCode, bytePartSeqNo, strFormTypeCode and
' byteSessionCode, and SaveData later writes those fields. SaveData validates the entries, asks
' for confirmation, and inserts, updates or deletes inside one transaction chosen by
' byteOperation. It then prints a new receipt and calls ShowFormSaleReceipt for a new entry;
' printing goes through PD_PrintPage using one of two layouts chosen by prnMod at load time.
Imports System.Data.OleDb
Imports System.Drawing.Printing

Public Class frmFormSale

    '----- Common Variables -----
    Public byteOperation As Byte
    ''' <summary>
    ''' Read only in Load, and only when byteOperation is not GC__ADDNEW. It is the V_No passed to
    ''' ShowVoucher.
    ''' </summary>
    Public lngVoucherNumber As Int64
    ''' <summary>
    ''' Permission flags for this screen. Display, AddNew, Modify, Delete, Print and PrintDuplicate
    ''' are each compared with "Y" before the matching action runs.
    ''' </summary>
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(610)
    ''' <summary>
    ''' SaveData fills this just before writing. A new voucher gets Now; otherwise it is read back
    ''' from the stored row, so the insert keeps the time the voucher was first created.
    ''' </summary>
    Dim CreateTimeStamp As DateTime
    ''' <summary>
    ''' Set by the course combo handler and by ShowVoucher. It keys the part lookup and is written
    ''' as CourseCode on save.
    ''' </summary>
    Dim strCourseCode As String
    ''' <summary>
    ''' Sequence number of the chosen part. It comes from GetPartSeqNo when the part changes, or
    ''' from the stored row in ShowVoucher, and is saved as Part_Seq_No.
    ''' </summary>
    Dim bytePartSeqNo As Byte
    Dim byteSessionCode As Byte
    ''' <summary>
    ''' Fixed to 111 in Load and concatenated into every P_FormSale and P_ChequeDDInfo query. It
    ''' must be set before any query runs, because until then it is zero.
    ''' </summary>
    Dim byteV_TYPE As Byte
    ''' <summary>
    ''' Scratch counter shared by Load, NewVSrNo and SaveData. Each of them overwrites it, so its
    ''' value only means something right after the statement that set it.
    ''' </summary>
    Dim lngNewVNo As Int64
    ''' <summary>
    ''' This field and the three below are filled together from one P_FormType row in the form-type
    ''' handler. Price becomes the default amount, and the prefix and interview flag are written on
    ''' insert.
    ''' </summary>
    Dim dblPrice As Double
    Dim strFormTypeCode As String
    Dim strIsInterviewApplicable As String
    Dim strFormNoPrefix As String
    ''' <summary>
    ''' Gate for the form-type handler. While it is 0, picking a form type still refreshes the code,
    ''' price and interview fields but leaves the shown prefix, amount and form number alone. Byte
    ''' fields start at 0, so the gate stays closed until Load or ShowVoucher sets it to 1.
    ''' </summary>
    Dim byteFlag As Byte

    '----- Printing Variables -----
    Dim Page As Long, intRow As Single
    Private MyFont As Font
    ''' <summary>
    ''' LineNo counts printed lines. Each print routine resets it, and LinePerPage is set to 20
    ''' there.
    ''' </summary>
    Dim LineNo As Single, LinePerPage As Single
    ''' <summary>
    ''' Vertical pen position. Each printed row adds the current font's height, so later rows follow
    ''' earlier ones whatever the font size.
    ''' </summary>
    Dim YCo_ordinate As Single, LeftMarg As Single
    Dim RightMarg As Single
    ''' <summary>
    ''' PrintVoucher sets RightAline to far (right) alignment before printing.
    ''' </summary>
    Dim HeightOfNextLine As Single, RightAline As New StringFormat
    ''' <summary>
    ''' Tracks which half of the two-copy layout PD_prnMod2 is drawing. PrintVoucher sets it to 1,
    ''' the top copy moves it to 2, and it is reset to 1 at the end of the page.
    ''' </summary>
    Dim Section As Byte
    ''' <summary>
    ''' 2 when the "VoucherPrintOn" cookie reads "Ledger", otherwise 1. It chooses the print layout,
    ''' the dialog source name and the environment keys used for margins.
    ''' </summary>
    Dim prnMod As Byte

    ''' <summary>
    ''' Prepares the screen. It fills the bank, favour, course and form-type lists, sets the date,
    ''' user and session defaults, and runs the byteOperation branch. A new voucher gets proposed
    ''' receipt numbers; any other operation loads voucher lngVoucherNumber.
    ''' </summary>
    Private Sub frmFormSale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '----- Opening Database Connection -----
        Dim Conn As OleDbConnection = New OleDbConnection()
        ' One connection serves every lookup in Load and is closed at the end. ShowVoucher opens
        ' its own connection while this one is still open.
        Conn.ConnectionString = CONSTRING
        Conn.Open()

        '----- Setting Form Position -----
        Me.MdiParent = MDIParent1

        '----- Setting Voucher Type -----
        byteV_TYPE = 111

        '----- Setting Voucher Print Mode -----
        If Trim(GetCoockie("VoucherPrintOn")) = "Ledger" Then
            prnMod = 2
        Else
            prnMod = 1
        End If

        '----- Populating BankName ComboBox -----
        Dim cmd As OleDbCommand = New OleDbCommand("Select Distinct BankName From P_ChequeDDInfo Order By BankName", Conn)
        Dim dr As OleDbDataReader = cmd.ExecuteReader
        While dr.Read
            cmbBankName.Items.Add(dr.GetString(0))
        End While
        cmd = Nothing
        dr = Nothing

        '----- Populating Favor Of ComboBox -----
        cmd = New OleDbCommand("Select Distinct InFavorOf From P_ChequeDDInfo Order By InFavorOf", Conn)
        dr = cmd.ExecuteReader
        While dr.Read
            cmbFavorof.Items.Add(dr.GetString(0))
        End While
        cmd = Nothing
        dr = Nothing

        '----- Setting Formatted Current Date in Voucher Date DateTimePicker Control -----
        dtVoucherDate.Text = G__CUR_DATE

        '----- Disabling Voucher Date -----
        If Trim(G__VOUCHER_DATE_POLICY) = "SameAsCurDate" Then
            dtVoucherDate.Enabled = False
        End If

        '----- Setting User Name and UID In Label Control -----
        txtUser.Text = Trim(G__CURRENT_UNAME) + " (" + Trim(G__CURRENT_UID) + ")"

        '----- Showing Current Session On Form -----
        lblSession.Text = G__CUR_SESSIONDESC

        '----- Setting Current SessionCode to Module Level Variable byteSessionCode -----
        byteSessionCode = G__CUR_SESSIONCODE

        '----- Setting Form's Title Caption According to Operation (New, Modify or Delete) -----
        If byteOperation = GC__ADDNEW Then
            txtOperation.Text = "NEW"
        ElseIf byteOperation = GC__MODIFY Then
            txtOperation.Text = "MODIFY"
            Call ShowVoucher(lngVoucherNumber)
        ElseIf byteOperation = GC__DELETE Then
            txtOperation.Text = "DELETE"
            Call ShowVoucher(lngVoucherNumber)
        Else
            txtOperation.Text = "DISPLAY"
            Call ShowVoucher(lngVoucherNumber)
        End If

        '----- Populating ComboBox of CourseCode -----
        Dim cmd1 As New OleDbCommand("Select CourseCode From P_Course Where Active='Y'", Conn)
        Dim dr1 As OleDbDataReader = cmd1.ExecuteReader
        cmbCourseCode.Items.Clear()
        While dr1.Read
            cmbCourseCode.Items.Add(Trim(dr1.GetString(0)))
        End While
        cmd1 = Nothing
        dr1 = Nothing

        '----- Populating ComboBox of FormTypeDesc -----
        cmd1 = New OleDbCommand("Select FormTypeDesc From P_FormType Where Active='Y'", Conn)
        dr1 = cmd1.ExecuteReader
        cmbFormType.Items.Clear()
        While dr1.Read
            cmbFormType.Items.Add(Trim(dr1.GetString(0)))
        End While
        cmd1 = Nothing
        dr1 = Nothing

        '----- Setting Enrollment Type -----
        cmbEnrollmentType.Text = "Regular"

        '----- Showing Last Used Receipt No As Default for NEW Voucher -----
        If byteOperation = GC__ADDNEW Then
            Dim cmd3 As New OleDbCommand("Select Max(V_No) From P_FormSale Where V_Type=" & byteV_TYPE & " ", Conn)
            If cmd3.ExecuteScalar.ToString = "" Then
                lngNewVNo = 0
            Else
                lngNewVNo = cmd3.ExecuteScalar
            End If
            lngNewVNo = lngNewVNo + 1
            txtReceiptNumber.Text = lngNewVNo
            cmd3 = Nothing
            '----- Selecting New Book Number -----
            txtBookNo.Text = 1
            '----- Selecting New Receipt Number -----
            txtVSrNo.Text = NewVSrNo(txtBookNo.Text)
        End If

        '----- Setting FLAG of Form as 1 (Meaning that ComboBox_SelectedValueChanged() should be executed) -----
        byteFlag = 1

        '----- Setting Focus on Combo box of Courses -----
        cmbCourseCode.Focus()

        Conn.Close()

    End Sub

    ''' <summary>
    ''' Escape closes the form. Enter becomes Tab so fields can be stepped through, except in
    ''' txtContactNos, whose own KeyPress handler saves on Enter.
    ''' </summary>
    Private Sub frmFormSale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = Keys.Escape Then
            Call ExitPoint()

        ElseIf KeyAscii = Keys.Enter And Me.ActiveControl.Name <> txtContactNos.Name Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The integer division keeps only the modifier bits of KeyData: Shift gives 1, Control gives 2
    ''' and Alt gives 4. Ctrl+S, for example, is &amp;H20053, and dividing by &amp;H10000 gives 2. A
    ''' test for 2 therefore matches Control alone and not Ctrl+Shift.
    ''' </summary>
    Private Sub frmFormSale_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000
        ' Saving is blocked only in display mode. SaveData itself checks the permission for add,
        ' modify or delete.
        If KeyCode = Asc("S") And Shift = 2 And byteOperation <> GC__DISPLAY Then '<CTRL>+<S>
            Call SaveData()

        ElseIf KeyCode = Asc("D") And Shift = 2 And byteOperation = GC__MODIFY Then '<CTRL>+<D>
            ' Ctrl+D works only in MODIFY. byteOperation must be 3 before SaveData runs,
            ' because SaveData chooses insert, update or delete from it. If the confirmation is
            ' declined, SaveData puts it back to 2.
            byteOperation = GC__DELETE
            txtOperation.Text = "DELETE"
            Call SaveData()

        ElseIf KeyCode = Asc("C") And Shift = 2 And byteOperation = GC__MODIFY Then '<CTRL>+<C>
            Call CancelVoucher()

        ElseIf KeyCode = Keys.PageUp Then
            ' SuppressKeyPress keeps PageUp and PageDown from reaching the focused control. When
            ' there is no further receipt, the form closes and a fresh one opens through
            ' ShowFormSaleReceipt(GC__ADDNEW, 0), the same call made after every save.
            e.SuppressKeyPress = True
            ' Previous and next are found by V_No relative to txtReceiptNumber. A return of 0
            ' means there is no neighbour.
            Dim PreVoucher As Int64
            PreVoucher = PreVoucherNumber()
            If PreVoucher > 0 Then
                Call ShowVoucher(PreVoucher)
            Else
                Me.Close()
                ShowFormSaleReceipt(GC__ADDNEW, 0)
            End If

        ElseIf KeyCode = Keys.PageDown Then
            e.SuppressKeyPress = True
            Dim NextVoucher As Int64
            NextVoucher = NextVoucherNumber()
            If NextVoucher > 0 Then
                Call ShowVoucher(NextVoucher)
            Else
                Me.Close()
                ShowFormSaleReceipt(GC__ADDNEW, 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the highest VSrNo in the given book for the current financial year and voucher type,
    ''' plus one, or 1 when the book has no rows. For example, a book holding serials 1 to 40 gives
    ''' 41. The text box value is converted to Byte on the call, so a book number above 255 raises
    ''' an overflow error. The shared lngNewVNo is overwritten as a side effect.
    ''' </summary>
    Private Function NewVSrNo(ByVal BookNo As Byte) As Int64

        '----- Opening Database Connection -----
        Dim Conn As OleDbConnection = New OleDbConnection()
        Conn.ConnectionString = CONSTRING
        Conn.Open()

        '----- Selecting Next Serial number For Given Book Number -----
        Dim cmd3 As New OleDbCommand("Select Max(VSrNo) From P_FormSale Where FinYearCode=" & G__CUR_FINYEARCODE & " And V_Type=" & byteV_TYPE & " And BookNo=" & BookNo & "", Conn)
        ' Max over no matching rows returns DBNull, and its ToString is "". That is how an empty
        ' book is detected before the second ExecuteScalar reads the number.
        If cmd3.ExecuteScalar.ToString = "" Then
            lngNewVNo = 0
        Else
            lngNewVNo = cmd3.ExecuteScalar
        End If
        lngNewVNo = lngNewVNo + 1
        NewVSrNo = lngNewVNo
        cmd3 = Nothing

        '----- Closing Database Connection -----
        Conn.Close()

    End Function

    ''' <summary>
    ''' Returns the smallest V_No above the current receipt number, or 0 when there is none. Users
    ''' whose type is "A" step through every voucher; all other users see only vouchers carrying
    ''' their own UserCode.
    ''' </summary>
    Private Function NextVoucherNumber() As Int64

        '----- Creating New Database Connection Object -----
        Dim Conn As OleDbConnection = New OleDbConnection()
        Conn.ConnectionString = CONSTRING
        Conn.Open()

        '----- Selecting Next Voucher Number -----
        Dim cmd As OleDbCommand
        If Trim(G__CURRENT_UTYPE) = "A" Then
            ' OleDb binds ? placeholders by position, not by name, so the parameters must be added
            ' in the order the placeholders appear.
            cmd = New OleDbCommand("Select Min(V_No) From P_FormSale Where V_Type=" & byteV_TYPE & " And V_No>? ", Conn)
            cmd.Parameters.Add(New OleDbParameter("@V_No", txtReceiptNumber.Text))
        Else
            cmd = New OleDbCommand("Select Min(V_No) From P_FormSale Where V_Type=" & byteV_TYPE & " And UserCode=? And V_No>? ", Conn)
            cmd.Parameters.Add(New OleDbParameter("@UserCode", G__CURRENT_UID))
            cmd.Parameters.Add(New OleDbParameter("@V_No", txtReceiptNumber.Text))
        End If
        Dim strNxtVNo As String = cmd.ExecuteScalar.ToString
        If strNxtVNo = "" Then
            NextVoucherNumber = 0
        Else
            NextVoucherNumber = cmd.ExecuteScalar
        End If
        cmd = Nothing

        '----- Closing Database Connection -----
        Conn.Close()

    End Function

    ''' <summary>
    ''' The mirror of NextVoucherNumber. It returns the largest V_No below the current receipt
    ''' number under the same user filter, or 0 when there is none.
    ''' </summary>
    Private Function PreVoucherNumber() As Int64

        '----- Creating New Database Connection Object -----
        Dim Conn As OleDbConnection = New OleDbConnection()
        Conn.ConnectionString = CONSTRING
        Conn.Open()

        '----- Selecting Previous Voucher Number -----
        Dim cmd As OleDbCommand
        If Trim(G__CURRENT_UTYPE) = "A" Then
            cmd = New OleDbCommand("Select Max(V_No) From P_FormSale Where V_Type=" & byteV_TYPE & " And V_No<? ", Conn)
            cmd.Parameters.Add(New OleDbParameter("@V_No", txtReceiptNumber.Text))
        Else
            cmd = New OleDbCommand("Select Max(V_No) From P_FormSale Where V_Type=" & byteV_TYPE & " And UserCode=? And V_No<? ", Conn)
            cmd.Parameters.Add(New OleDbParameter("@UserCode", G__CURRENT_UID))
            cmd.Parameters.Add(New OleDbParameter("@V_No", txtReceiptNumber.Text))
        End If
        Dim strPreVNo As String = cmd.ExecuteScalar.ToString
        If strPreVNo = "" Then
            PreVoucherNumber = 0
        Else
            PreVoucherNumber = cmd.ExecuteScalar
        End If
        cmd = Nothing

        '----- Closing Database Connection -----
        Conn.Close()

    End Function

    ''' <summary>
    ''' This handler and the other numeric KeyPress handlers pass each key through GetDigit with a
    ''' mode. When KeyAscii comes back as 0, the key is marked handled and never reaches the text
    ''' box.
    ''' </summary>
    Private Sub txtVSrNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVSrNo.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Call GetDigit(txtVSrNo.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtBookNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBookNo.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Call GetDigit(txtBookNo.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The existence check runs first. If the book and serial belong to a saved voucher,
    ''' ShowVoucher switches the form to MODIFY, so the new-serial proposal below no longer
    ''' overwrites the loaded serial.
    ''' </summary>
    Private Sub txtBookNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBookNo.LostFocus
        Call CheckExistanceOfVoucher()
        If byteOperation = GC__ADDNEW Then
            '----- Selecting New Receipt Number -----
            txtVSrNo.Text = NewVSrNo(txtBookNo.Text)
        End If
    End Sub

    Private Sub txtVSrNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVSrNo.LostFocus
        Call CheckExistanceOfVoucher()
    End Sub

    ''' <summary>
    ''' Both fields must hold text. GetFormSaleVnoBySrNo maps the book and serial for this financial
    ''' year and voucher type to a V_No, and a non-zero result loads that voucher in place of the
    ''' current entry.
    ''' </summary>
    Private Sub CheckExistanceOfVoucher()
        If Trim(txtBookNo.Text) <> "" And Trim(txtVSrNo.Text) <> "" Then
            Dim lngVNo As Int64 = GetFormSaleVnoBySrNo(G__CUR_FINYEARCODE, byteV_TYPE, txtBookNo.Text, txtVSrNo.Text)
            If lngVNo <> 0 Then
                txtReceiptNumber.Text = lngVNo
                Call ShowVoucher(lngVNo)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Contact numbers is the last field. Enter here saves, which is why the form-level
    ''' Enter-to-Tab conversion skips this box.
    ''' </summary>
    Private Sub txtContactNos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtContactNos.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = Keys.Enter Then
            Call SaveData()
        End If
    End Sub

    ''' <summary>
    ''' Changing the course updates strCourseCode and the description, and reloads the part list
    ''' from P_Course_Part for that course. With blank course text the lists are left as they were,
    ''' although the connection is still opened and closed.
    ''' </summary>
    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged

        '----- Creating New Database Connection Object -----
        Dim Conn As OleDbConnection = New OleDbConnection()
        Conn.ConnectionString = CONSTRING
        Conn.Open()

        If Trim(cmbCourseCode.Text) <> "" Then
            strCourseCode = cmbCourseCode.Text
            txtCourseDescription.Text = GetCourseDescToCourseCode(cmbCourseCode.Text)
            Dim cmd As New OleDbCommand("Select Part From P_Course_Part Where CourseCode=?", Conn)
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(cmbCourseCode.Text)))
            Dim dr As OleDbDataReader = cmd.ExecuteReader
            cmbPart.Items.Clear()
            While dr.Read
                cmbPart.Items.Add(Trim(dr.GetString(0)))
            End While
            cmd = Nothing
            dr = Nothing
        End If

        '----- Closing Database Connection -----
        Conn.Close()

    End Sub

    ''' <summary>
    ''' Turns the chosen part name back into the sequence number stored in Part_Seq_No.
    ''' </summary>
    Private Sub cmbPart_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPart.SelectedValueChanged
        bytePartSeqNo = GetPartSeqNo(strCourseCode, cmbPart.Text)
    End Sub

    ''' <summary>
    ''' Looks up the chosen form type by its description. It always refreshes the module-level code,
    ''' prefix, price and interview flag. When byteFlag is 1 it also shows the prefix, the price as
    ''' the amount, the amount in words, and the next free form number for the current session.
    ''' </summary>
    Private Sub cmbFormType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFormType.SelectedValueChanged

        '----- Creating New Database Connection Object -----
        Dim Conn As OleDbConnection = New OleDbConnection()
        Conn.ConnectionString = CONSTRING
        Conn.Open()

        If Trim(cmbFormType.Text) <> "" Then
            '----- Providing Formatted NextFormNumber According to FormType.Rec.SessionCode and FormTypeCode -----
            Dim cmd As New OleDbCommand("Select FormTypeCode,FormNoPrefix,Price,InterviewApplicable From P_FormType Where FormTypeDesc=?", Conn)
            cmd.Parameters.Add(New OleDbParameter("@FormTypeDesc", Trim(cmbFormType.Text)))
            Dim dr As OleDbDataReader = cmd.ExecuteReader
            If dr.Read Then
                '----- Setting Module Level FormTypeCode and Form Type Prefix as Form records than are sold will be searched from this -----
                strFormTypeCode = Trim(dr.GetString(0))
                strFormNoPrefix = Trim(dr.GetString(1))
                '----- Setting Price -----
                dblPrice = Trim(dr.GetDouble(2))
                '----- Inter View Should Be Taken or Not -----
                strIsInterviewApplicable = Trim(dr.GetString(3))
                If byteFlag = 1 Then
                    lblFormNoPrefix.Text = Trim(strFormNoPrefix)
                    ' FormatNum with 2 gives the two-decimal display. DeformatNum is used to read
                    ' that text back as a number before converting it to words.
                    txtAmount.Text = FormatNum(dblPrice, 2)
                    txtInWord.Text = NumWord(DeformatNum(txtAmount.Text))
                    '----- Setting New FormNumber -----
                    txtFormNumber.Text = Me.NextFormNo(byteSessionCode, strFormTypeCode)
                End If
            End If
            cmd = Nothing
            dr = Nothing
        End If

        '----- Closing Database Connection -----
        Conn.Close()

    End Sub

    Private Sub txtReceiptNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReceiptNumber.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Call GetDigit(txtReceiptNumber.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAmount.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Call GetDigit(txtAmount.Text, KeyAscii, Mode.UnsignedFloat)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Leaving the amount reformats it to two decimals and regenerates the words. The words
    ''' therefore always match the amount that SaveData will write.
    ''' </summary>
    Private Sub txtAmount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmount.LostFocus
        txtAmount.Text = FormatNum(DeformatNum(txtAmount.Text), 2)
        txtInWord.Text = NumWord(DeformatNum(txtAmount.Text))
    End Sub

    Private Sub txtFormNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFormNumber.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Call GetDigit(txtFormNumber.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Loads one voucher of this type by V_No into the form, provided Display permission is "Y". On
    ''' success the form enters MODIFY and the receipt, book and serial boxes are locked. The form
    ''' then falls back to DISPLAY when the lock-date or ownership rule below applies. An unknown
    ''' number only shows a message, leaving the current fields and byteOperation unchanged.
    ''' </summary>
    Private Sub ShowVoucher(ByVal VoucherNumber As Int64)


        '----- Checking Permission for Displaying Voucher -----
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display the voucher.", vbInformation)
        Else

            '----- Creating New Database Connection Object -----
            Dim Conn As OleDbConnection = New OleDbConnection()
            Conn.ConnectionString = CONSTRING
            Conn.Open()

            '----- Selecting Voucher Record through V_Number -----
            Dim cmd As OleDbCommand = New OleDbCommand("Select V_No,V_Type,V_Date,SessionCode,FormNoPrefix,Form_No,CourseCode,Part_Seq_No,Amount,CandidateName,FatherName,UserCode,FormTypeCode,Flag,ContactNos,BookNo,VSrNo,EnrollType,AadhaarNo,MotherName,DOB From P_FormSale Where V_No=" & VoucherNumber & " And V_Type=" & byteV_TYPE & " ", Conn)
            Dim dr As OleDbDataReader = cmd.ExecuteReader
            If dr.Read Then

                byteOperation = GC__MODIFY
                txtOperation.Text = "MODIFY"
                txtReceiptNumber.Enabled = False
                txtBookNo.Enabled = False
                txtVSrNo.Enabled = False

                '----- Filling Voucher Fields -----
                txtBookNo.Text = dr.GetInt16(15)
                txtVSrNo.Text = dr.GetInt64(16)
                txtReceiptNumber.Text = dr.GetInt64(0)
                dtVoucherDate.Text = dr.GetDateTime(2)
                byteSessionCode = dr.GetByte(3)
                lblSession.Text = GetSessionDesciption(byteSessionCode)
                lblFormNoPrefix.Text = Trim(dr.GetString(4))
                txtFormNumber.Text = dr.GetInt64(5)
                strCourseCode = dr.GetString(6)
                cmbCourseCode.Text = Trim(strCourseCode)
                txtCourseDescription.Text = GetCourseDescToCourseCode(strCourseCode)
                cmbEnrollmentType.Text = Trim(dr.GetString(17))
                txtAadhaarNo.Text = Trim(dr.GetString(18))
                txtMotherName.Text = Trim(dr.GetString(19))
                dtDOB.Value = dr.GetDateTime(20)

                bytePartSeqNo = dr.GetByte(7)
                ' GetPart turns the stored sequence number back into the part name shown in the
                ' combo box.
                Dim strPart As String = GetPart(strCourseCode, bytePartSeqNo)
                cmbPart.Text = Trim(strPart)

                txtAmount.Text = FormatNum(dr.GetDouble(8), 2)
                txtInWord.Text = NumWord(dr.GetDouble(8))
                txtName.Text = Trim(dr.GetString(9))
                txtFatherName.Text = Trim(dr.GetString(10))
                txtContactNos.Text = Trim(dr.GetString(14))
                txtUser.Text = Trim(GetUserNameToCode(dr.GetString(11))) + " (" + Trim(dr.GetString(11)) + ")"
                strFormTypeCode = dr.GetString(12)
                Dim strFormTypeDesc As String = GetFormTypeDescToCode(strFormTypeCode)
                If Not cmbFormType.Items.Contains(Trim(strFormTypeDesc)) Then
                    cmbFormType.Items.Add(Trim(strFormTypeDesc))
                End If
                ' byteFlag is dropped to 0 while the combo box is set, so the form-type handler
                ' keeps the stored prefix, amount and form number instead of replacing them with
                ' current defaults. The handler still reloads strFormTypeCode, the price and the
                ' interview flag from P_FormType.
                byteFlag = 0
                cmbFormType.Text = Trim(strFormTypeDesc)
                byteFlag = 1

                '----- Showing/Hiding 'CANCEL' Roundage Label -----
                If Trim(dr.GetString(13)) = "C" Then
                    lblCancelVoucher.Visible = True
                Else
                    lblCancelVoucher.Visible = False
                End If

                '----- Setting Operation as DISPLAY if Voucher Date Is Less Than Equals To Admin Lock Date -----
                If Trim(G__CURRENT_UID) <> "ADMIN" AndAlso (dr.GetDateTime(2) <= G__ADMIN_LOCK_DATE Or Trim(G__CURRENT_UID) <> Trim(dr.GetString(11))) Then
                    byteOperation = GC__DISPLAY
                    txtOperation.Text = "DISPLAY"
                    txtReceiptNumber.Enabled = True
                End If

                '----- Showing Trans Mode and Favour of Depending upon Vouchers -----
                Call SetCheqDdDetails()

            Else
                MsgBox("Invalid Voucher Number.", vbCritical)
                txtReceiptNumber.Focus()
                cmd = Nothing
                dr = Nothing
                Conn.Close()
                Exit Sub
            End If
            cmd = Nothing
            dr = Nothing

            '----- Closing Database Connection -----
            Conn.Close()
        End If

    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only toggles the CANCEL label in MODIFY mode. The label's visibility is what the next update
    ''' stores as Flag "C" or "O". A cancelled voucher then drops out of NextFormNo and the
    ''' duplicate form-number check, both of which look only at Flag 'O'.
    ''' </summary>
    Private Sub CancelVoucher()

        '----- Cancelling Voucher only when Voucher is opened for MODIFICATION -----
        If byteOperation = GC__MODIFY Then

            '----- Showing Label Control which displays voucher is cancelled -----
            If lblCancelVoucher.Visible = True Then
                lblCancelVoucher.Visible = False
            Else
                lblCancelVoucher.Visible = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs in a fixed order: permission and display checks, field validation, confirmation, then
    ''' admin lock check. After that, inside one transaction, it reserves numbers under table locks,
    ''' writes or deletes the P_FormSale row, and replaces its cheque row. Every validation failure
    ''' closes the connection and leaves the form open. Once the transaction has been attempted, the
    ''' form closes and a new entry form opens whether it committed or rolled back.
    ''' </summary>
    Private Sub SaveData()

        '----- Cheaking the Permission of Voucher Addition -----
        If Perm.AddNew <> "Y" And byteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new voucher.", vbInformation)
            Exit Sub
        End If

        '----- Cheaking the Permission of Voucher Modification -----
        If Perm.Modify <> "Y" And byteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify voucher.", vbInformation)
            Exit Sub
        End If

        '----- Cheaking the Permission of Voucher Deletion -----
        If Perm.Delete <> "Y" And byteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete voucher.", vbInformation)
            Exit Sub
        End If

        '----- Exiting Sub if Operation is DISPLAY -----
        If byteOperation = GC__DISPLAY Then Exit Sub

        Dim lngFndVNo As Int64

        '----- Creating New Database Connection Object -----
        Dim Conn As OleDbConnection = New OleDbConnection()
        Conn.ConnectionString = CONSTRING
        Conn.Open()

        '----- All Compulsory Data Checking -----

        '----- Book Number Should Not Be Blank -----
        If Trim(txtBookNo.Text) = "" Then
            MsgBox("Book Number Should Not Be Blank.", vbCritical)
            txtBookNo.Focus()
            Conn.Close()
            Exit Sub
        End If

        '----- Receipt Number Should Not Be Blank -----
        If Trim(txtVSrNo.Text) = "" Then
            MsgBox("Receipt Number Should Not Be Blank.", vbCritical)
            txtVSrNo.Focus()
            Conn.Close()
            Exit Sub
        End If

        '----- The Voucher Date Should Be Within Current FinYear -----
        If IsVDateIsCurFinYear(dtVoucherDate.Value) = False Then
            MsgBox("Receipt Date Should Be Within Current Financial Year.", vbCritical)
            dtVoucherDate.Focus()
            Conn.Close()
            Exit Sub
        End If

        '----- Voucher Number Should Not Be Blank -----
        If Trim(txtReceiptNumber.Text) = "" Then
            MsgBox("Receipt Number Should Not Be Blank.", vbCritical)
            txtReceiptNumber.Focus()
            Conn.Close()
            Exit Sub
        End If

        '----- CourseCode Should Not Be Blank -----
        If Trim(cmbCourseCode.Text) = "" Then
            MsgBox("Course Code Should Not Be Blank.", vbCritical)
            cmbCourseCode.Focus()
            Conn.Close()
            Exit Sub
        End If

        '----- CoursePart Should Not Be Blank -----
        If Trim(cmbPart.Text) = "" Then
            MsgBox("Course Part Should Not Be Blank.", vbCritical)
            cmbPart.Focus()
            Conn.Close()
            Exit Sub
        End If

        '----- FormType Should Not Be Blank -----
        If Trim(cmbFormType.Text) = "" Then
            MsgBox("Form Type Should Not Be Blank.", vbCritical)
            cmbFormType.Focus()
            Conn.Close()
            Exit Sub
        End If

        '----- Form Number Should Not Be Blank -----
        If Trim(txtFormNumber.Text) = "" Then
            MsgBox("Form Number Should Not Be Blank.", vbCritical)
            cmbFormType.Focus()
            Conn.Close()
            Exit Sub
        End If

        '----- Checking for Duplicate Form Number -----
        Dim cmd1 As OleDbCommand = New OleDbCommand("Select Form_No From P_FormSale Where SessionCode=" & byteSessionCode & " And FormTypeCode=? And Form_No=? And V_No<>? And Flag='O'", Conn)
        cmd1.Parameters.Add(New OleDbParameter("@FormTypeCode", Trim(strFormTypeCode)))
        cmd1.Parameters.Add(New OleDbParameter("@Form_No", Trim(txtFormNumber.Text)))
        cmd1.Parameters.Add(New OleDbParameter("@V_No", txtReceiptNumber.Text))
        Dim lngFormNo As Int64 = cmd1.ExecuteScalar
        If lngFormNo = Trim(txtFormNumber.Text) Then
            MsgBox("Form With This Form Number Has Been Sold.", MsgBoxStyle.OkOnly)
            txtFormNumber.Focus()
            cmd1 = Nothing
            Conn.Close()
            Exit Sub
        Else
            cmd1 = Nothing
        End If

        '----- Amount Should Not Be Blank -----
        If Val(DeformatNum(txtAmount.Text)) <= 0 Then
            MsgBox("Amount Should Not Be Blank.", vbCritical)
            txtAmount.Focus()
            Conn.Close()
            Exit Sub
        End If

        '----- Cheq./DD Number Should Not Be Blank -----
        If rdbCash.Checked = False Then
            '----- CHEQUE/DD Number Should Not Be Blank -----
            If Trim(txtCheqNo.Text) = "" Then
                MsgBox("Cheq./DD Number Should Not Be Blank.", vbCritical)
                txtCheqNo.Focus()
                Conn.Close()
                Exit Sub
            End If

            '----- Bank Name Should Not Be Blank -----
            If Trim(cmbBankName.Text) = "" Then
                MsgBox("Bank Name Should Not Be Blank.", vbCritical)
                cmbBankName.Focus()
                Conn.Close()
                Exit Sub
            End If
        End If

        '----- Showing Confirmation Message -----
        Call ShowQuit(byteOperation)
        If MYQUIT = YES Then

            '----- Checking for Admin Lock -----
            If dtVoucherDate.Value <= G__ADMIN_LOCK_DATE And Trim(G__CURRENT_UTYPE) <> "A" Then
                MsgBox("You Can't Set Voucher Date Before The Admin Lock Date. Meet administrator to unlock it.", MsgBoxStyle.Critical)
                dtVoucherDate.Focus()
                Conn.Close()
                Exit Sub
            End If

            '----- Seting Form CreateTimeStamp -----
            If byteOperation = GC__ADDNEW Then
                CreateTimeStamp = Now
            Else
                cmd1 = New OleDbCommand("Select CreateTimeStamp From P_FormSale Where V_No=? And V_Type=" & byteV_TYPE & " ", Conn)
                cmd1.Parameters.Add(New OleDbParameter("@V_No", txtReceiptNumber.Text))
                Dim dr1 As OleDbDataReader = cmd1.ExecuteReader
                If dr1.Read Then
                    CreateTimeStamp = dr1.GetDateTime(0)
                End If
                cmd1 = Nothing
                dr1 = Nothing
            End If

            ' Every command from here to the commit is attached to Trans. Any exception lands in
            ' the Catch, which rolls everything back, so a voucher is never saved without its
            ' cheque row, or the reverse.
            Dim Trans As OleDbTransaction = Conn.BeginTransaction

            Try

                '----- Selecting Last Used Serial Number From Database Table -----
                cmd1 = New OleDbCommand("Select Max(V_No) From P_FormSale WITH(TABLOCKX,HOLDLOCK) Where V_Type=" & byteV_TYPE & " ", Conn)
                cmd1.Transaction = Trans
                If cmd1.ExecuteScalar.ToString = "" Then
                    lngNewVNo = 0
                Else
                    lngNewVNo = cmd1.ExecuteScalar
                End If

                If byteOperation = GC__ADDNEW Then
                    '----- Selecting New Receipt Number -----
                    lngNewVNo = lngNewVNo + 1
                    txtReceiptNumber.Text = lngNewVNo
                    cmd1 = Nothing
                End If


                '----- Checking Voucher Existence for Same BookNo and SrNo -----
                cmd1 = New OleDbCommand("Select VSrNo From P_FormSale WITH(TABLOCKX,HOLDLOCK) Where FinYearCode=" & G__CUR_FINYEARCODE & " And V_Type=" & byteV_TYPE & " And BookNo=? And VSrNo=?", Conn)
                cmd1.Parameters.Add(New OleDbParameter("@BookNo", txtBookNo.Text))
                cmd1.Parameters.Add(New OleDbParameter("@VSrNo", txtVSrNo.Text))
                cmd1.Transaction = Trans
                Dim dr1 As OleDbDataReader = cmd1.ExecuteReader
                If dr1.Read Then
                    '----- Selecting Last Used Serial Number Against Book Number -----
                    cmd1 = New OleDbCommand("Select Max(VSrNo) From P_FormSale WITH(TABLOCKX,HOLDLOCK) Where FinYearCode=" & G__CUR_FINYEARCODE & " And V_Type=" & byteV_TYPE & " And BookNo=?", Conn)
                    cmd1.Parameters.Add(New OleDbParameter("@BookNo", txtBookNo.Text))
                    cmd1.Transaction = Trans
                    If cmd1.ExecuteScalar.ToString = "" Then
                        lngFndVNo = 0
                    Else
                        lngFndVNo = cmd1.ExecuteScalar
                    End If
                    If byteOperation = GC__ADDNEW Then
                        '----- Selecting New Serial Number -----
                        lngFndVNo = lngFndVNo + 1
                        txtVSrNo.Text = lngFndVNo
                        cmd1 = Nothing
                    End If
                End If
                cmd1 = Nothing
                dr1 = Nothing


                If byteOperation = GC__ADDNEW Then

                    '----- Inserting new voucher record in database table -----
                    cmd1 = New OleDbCommand("Insert Into P_FormSale (FinYearCode,BookNo,VSrNo,V_No,V_Type,V_Date,SessionCode,FormTypeCode,FormNoPrefix,Form_No,CourseCode,Part_Seq_No,Amount,CandidateName,FatherName,ContactNos,UserCode,LastDateOfUpdation,CreateTimeStamp,FormSubmitted,SubmitedByUserCode,SubmissionDate,InterviewApplicable,IsCounseling, CounselingDate, IsTestExam, TestExamDate, NoOfMinutes, Flag, MarksPer_H, PreSchool_H, MarksPer_I,PreSchool_I,MarksPer_G,PreSchool_G, RollNo, Gender, Category, TestMarks, NameInListNo,EnrollType,AadhaarNo,MotherName,DOB) Values(" & G__CUR_FINYEARCODE & ",?,?" & ",?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", Conn)
                    cmd1.Parameters.Add(New OleDbParameter("@BookNo", txtBookNo.Text))
                    cmd1.Parameters.Add(New OleDbParameter("@VSrNo", txtVSrNo.Text))
                    cmd1.Parameters.Add(New OleDbParameter("@V_No", txtReceiptNumber.Text))
                    cmd1.Parameters.Add(New OleDbParameter("@V_Type", byteV_TYPE))
                    cmd1.Parameters.Add(New OleDbParameter("@V_Date", dtVoucherDate.Text))
                    cmd1.Parameters.Add(New OleDbParameter("@SessionCode", byteSessionCode))
                    cmd1.Parameters.Add(New OleDbParameter("@FormTypeCode", Trim(strFormTypeCode)))
                    cmd1.Parameters.Add(New OleDbParameter("@FormNoPrefix", Trim(lblFormNoPrefix.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@Form_No", txtFormNumber.Text))
                    cmd1.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strCourseCode)))
                    cmd1.Parameters.Add(New OleDbParameter("@Part_Seq_No", bytePartSeqNo))
                    cmd1.Parameters.Add(New OleDbParameter("@Amount", DeformatNum(txtAmount.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@CandidateName", Trim(txtName.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@FatherName", Trim(txtFatherName.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@ContactNos", Trim(txtContactNos.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@UserCode", G__CURRENT_UID))
                    cmd1.Parameters.Add(New OleDbParameter("@LastDateOfUpdation", Now))
                    cmd1.Parameters.Add(New OleDbParameter("@CreateTimeStamp", CreateTimeStamp))
                    cmd1.Parameters.Add(New OleDbParameter("@FormSubmitted", "N"))
                    cmd1.Parameters.Add(New OleDbParameter("@SubmitedByUserCode", ""))
                    cmd1.Parameters.Add(New OleDbParameter("@SubmissionDate", dtVoucherDate.Text))
                    cmd1.Parameters.Add(New OleDbParameter("@InterviewApplicable", Trim(strIsInterviewApplicable)))
                    cmd1.Parameters.Add(New OleDbParameter("@IsCounseling", "N"))
                    cmd1.Parameters.Add(New OleDbParameter("@CounselingDate", dtVoucherDate.Text))
                    cmd1.Parameters.Add(New OleDbParameter("@IsTestExam", "N"))
                    cmd1.Parameters.Add(New OleDbParameter("@TestExamDate", dtVoucherDate.Text))
                    cmd1.Parameters.Add(New OleDbParameter("@NoOfMinutes", 0))
                    cmd1.Parameters.Add(New OleDbParameter("@Flag", "O"))
                    cmd1.Parameters.Add(New OleDbParameter("@MarksPer_H", 0))
                    cmd1.Parameters.Add(New OleDbParameter("@PreSchool_H", ""))
                    cmd1.Parameters.Add(New OleDbParameter("@MarksPer_I", 0))
                    cmd1.Parameters.Add(New OleDbParameter("@PreSchool_I", ""))
                    cmd1.Parameters.Add(New OleDbParameter("@MarksPer_G", 0))
                    cmd1.Parameters.Add(New OleDbParameter("@PreSchool_G", ""))
                    cmd1.Parameters.Add(New OleDbParameter("@RollNo", 0))
                    cmd1.Parameters.Add(New OleDbParameter("@Gender", ""))
                    cmd1.Parameters.Add(New OleDbParameter("@Category", ""))
                    cmd1.Parameters.Add(New OleDbParameter("@TestMarks", 0))
                    cmd1.Parameters.Add(New OleDbParameter("@NameInListNo", 0))
                    cmd1.Parameters.Add(New OleDbParameter("@EnrollType", Trim(cmbEnrollmentType.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@AadhaarNo", Trim(txtAadhaarNo.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@MotherName", Trim(txtMotherName.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@DOB", Trim(dtDOB.Text)))
                    cmd1.Transaction = Trans
                    cmd1.ExecuteNonQuery()
                    cmd1 = Nothing

                ElseIf byteOperation = GC__MODIFY Then

                    '----- Updating new voucher record in database table -----
                    cmd1 = New OleDbCommand("Update P_FormSale Set V_Date=?, FormTypeCode=?, FormNoPrefix=?, Form_No=?, CourseCode=?, Part_Seq_No=?, Amount=?, CandidateName=?, FatherName=?, ContactNos=?, LastDateOfUpdation=?, Flag=?, EnrollType=?,AadhaarNo=?,MotherName=?,DOB=? Where V_No=? And V_Type=?", Conn)
                    cmd1.Parameters.Add(New OleDbParameter("@V_Date", dtVoucherDate.Text))
                    cmd1.Parameters.Add(New OleDbParameter("@FormTypeCode", Trim(strFormTypeCode)))
                    cmd1.Parameters.Add(New OleDbParameter("@FormNoPrefix", Trim(lblFormNoPrefix.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@Form_No", txtFormNumber.Text))
                    cmd1.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strCourseCode)))
                    cmd1.Parameters.Add(New OleDbParameter("@Part_Seq_No", bytePartSeqNo))
                    cmd1.Parameters.Add(New OleDbParameter("@Amount", DeformatNum(txtAmount.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@CandidateName", Trim(txtName.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@FatherName", Trim(txtFatherName.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@ContactNos", Trim(txtContactNos.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@LastDateOfUpdation", Now))
                    cmd1.Parameters.Add(New OleDbParameter("@Flag", IIf(lblCancelVoucher.Visible = True, "C", "O")))
                    cmd1.Parameters.Add(New OleDbParameter("@EnrollType", Trim(cmbEnrollmentType.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@AadhaarNo", Trim(txtAadhaarNo.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@MotherName", Trim(txtMotherName.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@DOB", Trim(dtDOB.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@V_No", txtReceiptNumber.Text))
                    cmd1.Parameters.Add(New OleDbParameter("@V_Type", byteV_TYPE))
                    cmd1.Transaction = Trans
                    cmd1.ExecuteNonQuery()
                    cmd1 = Nothing

                ElseIf byteOperation = GC__DELETE Then

                    '----- Deleting voucher record from database table -----
                    cmd1 = New OleDbCommand("Delete From P_FormSale Where V_No=? And V_Type=" & byteV_TYPE & " ", Conn)
                    cmd1.Parameters.Add(New OleDbParameter("@V_No", txtReceiptNumber.Text))
                    cmd1.Transaction = Trans
                    cmd1.ExecuteNonQuery()
                    cmd1 = Nothing

                End If

                '----- Deleting Previously updated Cheq/DD detail -----
                cmd1 = New OleDbCommand("Delete From P_ChequeDDInfo Where VNo=? And VType=" & byteV_TYPE & " ", Conn)
                cmd1.Parameters.Add(New OleDbParameter("@VNo", txtReceiptNumber.Text))
                cmd1.Transaction = Trans
                cmd1.ExecuteNonQuery()
                cmd1 = Nothing

                'only Save if it is Not a Delete Operation
                If byteOperation <> GC__DELETE Then

                    '----- Updating new Bank Detail -----
                    If rdbCash.Checked = False Then
                        ' PayType is "C" when Cheque is selected and "D" otherwise, matching the
                        ' test SetCheqDdDetails uses to choose the radio button.
                        cmd1 = New OleDbCommand("Insert Into P_ChequeDDInfo (VType,VNo,PayType,CheqDDNo,Dated,BankName,InFavorOf) Values(?,?,?,?,?,?,?)", Conn)
                        cmd1.Parameters.Add(New OleDbParameter("@VType", byteV_TYPE))
                        cmd1.Parameters.Add(New OleDbParameter("@VNo", txtReceiptNumber.Text))
                        cmd1.Parameters.Add(New OleDbParameter("@PayType", IIf(rdbCheque.Checked, "C", "D")))
                        cmd1.Parameters.Add(New OleDbParameter("@CheqDDNo", Trim(txtCheqNo.Text)))
                        cmd1.Parameters.Add(New OleDbParameter("@Dated", dtDated.Text))
                        cmd1.Parameters.Add(New OleDbParameter("@BankName", Trim(cmbBankName.Text)))
                        cmd1.Parameters.Add(New OleDbParameter("@InFavorOf", Trim(cmbFavorof.Text)))
                        cmd1.Transaction = Trans
                        cmd1.ExecuteNonQuery()
                        cmd1 = Nothing
                    End If
                End If

                ' The commit and close come before printing. A printer failure is caught by the
                ' inner Try, so it cannot reach the outer Catch, which would try to roll back an
                ' already committed transaction. Only new vouchers print automatically, and
                ' txtOperation still reads NEW at that point, so the receipt carries no duplicate
                ' tag.
                Trans.Commit()

                Conn.Close()
                If byteOperation = GC__ADDNEW Then
                    '----- Printing Voucher -----
                    Try
                        PrintVoucher()
                    Catch exPrn As Exception
                        MsgBox(exPrn.Message)
                    End Try
                End If

            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", vbCritical)
                Trans.Rollback()
                Conn.Close()
            End Try

            '----- Closing Current Form -----
            Me.Close()

            ShowFormSaleReceipt(GC__ADDNEW, 0)

        Else
            '----- Reset Operation Point If Cancel -----
            If byteOperation = GC__DELETE Then
                byteOperation = GC__MODIFY
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns the highest Form_No among open (Flag 'O') vouchers for the session and form type,
    ''' plus one. Cancelled vouchers are ignored, so the number of a cancelled top voucher is
    ''' offered again. For example, with 1 to 57 open and 58 cancelled, the result is 58.
    ''' </summary>
    Private Function NextFormNo(ByVal SessionCode As Byte, ByVal FormTypeCode As String) As Int64

        '----- Creating New Database Connection Object -----
        Dim Conn As OleDbConnection = New OleDbConnection()
        Conn.ConnectionString = CONSTRING
        Conn.Open()

        '----- Selecting NEXT AVAILABLE FORMNO -----
        Dim cmd As OleDbCommand = New OleDbCommand("Select Max(Form_No) From P_FormSale Where SessionCode=" & SessionCode & " And FormTypeCode=? And Flag='O'", Conn)
        cmd.Parameters.Add(New OleDbParameter("@FormTypeCode", Trim(FormTypeCode)))
        If cmd.ExecuteScalar.ToString = "" Then
            NextFormNo = 0
        Else
            NextFormNo = cmd.ExecuteScalar
        End If
        NextFormNo = NextFormNo + 1
        cmd = Nothing

        '----- Closing Database Connection -----
        Conn.Close()

    End Function

    ''' <summary>
    ''' One PrintPage event draws the whole receipt. HasMorePages is never set, so the printed
    ''' document is one page in either mode.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        If prnMod = 1 Then
            Call PD_prnMod1(sender, e)
        ElseIf prnMod = 2 Then
            Call PD_prnMod2(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Single-copy layout. Rows start at the top margin, and columns are placed at fixed offsets
    ''' from the left margin. Fonts are sized in pixels, and each row moves YCo_ordinate down by the
    ''' height of the font just used.
    ''' </summary>
    Private Sub PD_prnMod1(ByRef sender As System.Object, ByRef e As System.Drawing.Printing.PrintPageEventArgs)

        MyFont = Nothing
        MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
        HeightOfNextLine = MyFont.GetHeight(e.Graphics)

        LeftMarg = e.MarginBounds.Left
        YCo_ordinate = e.MarginBounds.Top
        LinePerPage = 20
        LineNo = 0
        Page = 1
        intRow = 1


        MyFont = Nothing
        MyFont = New Font("Verdana", 20, FontStyle.Regular, GraphicsUnit.Pixel)
        e.Graphics.DrawString("FORM SALE RECEIPT ", MyFont, Brushes.Black, LeftMarg + 250, YCo_ordinate)
        LineNo += 1
        YCo_ordinate += MyFont.GetHeight(e.Graphics)

        MyFont = Nothing
        MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
        e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        LineNo += 1
        YCo_ordinate += MyFont.GetHeight(e.Graphics)

        MyFont = Nothing
        MyFont = New Font("Verdana", 15, FontStyle.Bold, GraphicsUnit.Pixel)
        e.Graphics.DrawString("Session : " + lblSession.Text, MyFont, Brushes.Black, LeftMarg + 270, YCo_ordinate)
        LineNo += 1
        YCo_ordinate += MyFont.GetHeight(e.Graphics)

        MyFont = Nothing
        MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
        ' cmdPrint is visible only when txtOperation is not NEW, so a reprint of a saved voucher
        ' is tagged [Duplicate]. The tag is left off when the PRNDuplVchr environment setting is
        ' "Yes".
        e.Graphics.DrawString("Receipt No. : " + txtVSrNo.Text & IIf(cmdPrint.Visible = True And Trim(GetEnvironment("PRNDuplVchr", "**")) <> "Yes", "    [Duplicate]", " "), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        e.Graphics.DrawString("Date : " + dtVoucherDate.Text, MyFont, Brushes.Black, LeftMarg + 510, YCo_ordinate)
        LineNo += 1
        YCo_ordinate += MyFont.GetHeight(e.Graphics)
        e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        LineNo += 1
        YCo_ordinate += MyFont.GetHeight(e.Graphics)

        e.Graphics.DrawString("For Course                : " + txtCourseDescription.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        e.Graphics.DrawString("Part              : " + cmbPart.Text, MyFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)
        LineNo += 1
        YCo_ordinate += MyFont.GetHeight(e.Graphics)

        e.Graphics.DrawString("Form Type                : " + cmbFormType.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        e.Graphics.DrawString("Form Number : " + Trim(lblFormNoPrefix.Text) + Trim(txtFormNumber.Text), MyFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)
        LineNo += 1
        YCo_ordinate += MyFont.GetHeight(e.Graphics)

        ' The amount label, the figure and the enrollment type share one row. The figure uses a
        ' different bold font, and the regular font is restored before the next item, so the row
        ' advance uses the regular font's height.
        e.Graphics.DrawString("Amount                    : ", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        MyFont = Nothing
        MyFont = New Font("Rupee Foradian", 15, FontStyle.Bold, GraphicsUnit.Pixel)
        e.Graphics.DrawString("` " + Trim(txtAmount.Text), MyFont, Brushes.Black, LeftMarg + 175, YCo_ordinate)
        MyFont = Nothing
        MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
        e.Graphics.DrawString("Enrollment Type : " + Trim(cmbEnrollmentType.Text), MyFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)
        LineNo += 1
        YCo_ordinate += MyFont.GetHeight(e.Graphics)
        e.Graphics.DrawString("Amount In Words      : " + txtInWord.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        LineNo += 1
        YCo_ordinate += MyFont.GetHeight(e.Graphics)

        e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        LineNo += 1
        YCo_ordinate += MyFont.GetHeight(e.Graphics)

        e.Graphics.DrawString("Candidates's Name     : " + txtName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        LineNo += 1
        YCo_ordinate += MyFont.GetHeight(e.Graphics)

        e.Graphics.DrawString("Father's Name           : " + txtFatherName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        LineNo += 1
        YCo_ordinate += MyFont.GetHeight(e.Graphics)

        e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        LineNo += 1
        YCo_ordinate += MyFont.GetHeight(e.Graphics)
        YCo_ordinate += MyFont.GetHeight(e.Graphics)

        e.Graphics.DrawString("User Name : " + txtUser.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        LineNo += 1
        YCo_ordinate += MyFont.GetHeight(e.Graphics)

        e.Graphics.DrawString(Trim(G__COMPANYNAME), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate += MyFont.GetHeight(e.Graphics)
        e.Graphics.DrawString(Trim(G__COMPANYADDRESSLINE1) + ", " + Trim(G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        e.Graphics.DrawString("Authorised Signatory", MyFont, Brushes.Black, LeftMarg + 500, YCo_ordinate)
        LineNo += 1
        YCo_ordinate += MyFont.GetHeight(e.Graphics)

        e.Graphics.DrawString(".", MyFont, Brushes.Black, e.MarginBounds.Right, e.PageBounds.Bottom - 20)

    End Sub
	''' <summary>
	''' Two-copy layout for ledger printing. A background picture from P_UsedPicture is drawn at the
	''' page origin, then the receipt in the top half, then the same receipt again starting halfway
	''' down the paper. Section moves from 1 to 2 to 3 during the page and is reset to 1 at the end,
	''' so the next print starts with the top copy again.
	''' </summary>
	Private Sub PD_prnMod2(ByRef sender As System.Object, ByRef e As System.Drawing.Printing.PrintPageEventArgs)

        If Section = 1 Then

            MyFont = Nothing
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            HeightOfNextLine = MyFont.GetHeight(e.Graphics)

            LeftMarg = e.MarginBounds.Left
            YCo_ordinate = e.MarginBounds.Top
            LinePerPage = 20
            LineNo = 0
            Page = 1
            intRow = 1

            Dim cmd1 As OleDbCommand
            Dim dr1 As OleDbDataReader
            Dim Conn As OleDbConnection = New OleDbConnection()
            Conn.ConnectionString = CONSTRING
            Conn.Open()

            ' A missing or unreadable picture only shows a message, and the receipt text is still
            ' printed over a blank background.
            Try
                cmd1 = New OleDbCommand("Select Picture From P_UsedPicture Where PictureID='Bk_FormSaleVoucher'", Conn)
                dr1 = cmd1.ExecuteReader
                If dr1.Read Then
                    e.Graphics.DrawImage(GetImageFromRawdata(dr1("Picture")), 0, 0)
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            cmd1 = Nothing
            dr1 = Nothing
            Conn.Close()

            MyFont = Nothing
            MyFont = New Font("Verdana", 20, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("FORM SALE RECEIPT ", MyFont, Brushes.Black, LeftMarg + 250, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            MyFont = Nothing
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            MyFont = Nothing
            MyFont = New Font("Verdana", 15, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Session : " + lblSession.Text, MyFont, Brushes.Black, LeftMarg + 270, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            MyFont = Nothing
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Receipt No. : " + txtVSrNo.Text & IIf(cmdPrint.Visible = True And Trim(GetEnvironment("PRNDuplVchr", "**")) <> "Yes", "    [Duplicate]", " "), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Date : " + dtVoucherDate.Text, MyFont, Brushes.Black, LeftMarg + 510, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("For Course                : " + txtCourseDescription.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Part              : " + cmbPart.Text, MyFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Form Type                : " + cmbFormType.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Form Number : " + Trim(lblFormNoPrefix.Text) + Trim(txtFormNumber.Text), MyFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Amount                    : ", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            MyFont = Nothing
            MyFont = New Font("Rupee Foradian", 15, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString("` " + Trim(txtAmount.Text), MyFont, Brushes.Black, LeftMarg + 175, YCo_ordinate)
            MyFont = Nothing
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Enrollment Type : " + Trim(cmbEnrollmentType.Text), MyFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Amount In Words      : " + txtInWord.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Candidates's Name     : " + txtName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Father's Name           : " + txtFatherName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("User Name : " + txtUser.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString(Trim(G__COMPANYNAME), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString(Trim(G__COMPANYADDRESSLINE1) + ", " + Trim(G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Authorised Signatory", MyFont, Brushes.Black, LeftMarg + 500, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            Section = 2
        End If


        If Section = 2 Then
            MyFont = Nothing
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            HeightOfNextLine = MyFont.GetHeight(e.Graphics)

            LeftMarg = e.MarginBounds.Left
            ' The second copy starts half the paper height below the top margin. With a configured
            ' length of 1100 hundredths of an inch, for example, it begins 550 below the margin.
            YCo_ordinate = e.MarginBounds.Top + e.PageSettings.PaperSize.Height / 2
            LinePerPage = 20
            LineNo = 0
            Page = 1
            intRow = 1

            MyFont = Nothing
            MyFont = New Font("Verdana", 20, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("FORM SALE RECEIPT ", MyFont, Brushes.Black, LeftMarg + 250, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            MyFont = Nothing
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            MyFont = Nothing
            MyFont = New Font("Verdana", 15, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Session : " + lblSession.Text, MyFont, Brushes.Black, LeftMarg + 270, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            MyFont = Nothing
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Receipt No. : " + txtVSrNo.Text & IIf(cmdPrint.Visible = True And Trim(GetEnvironment("PRNDuplVchr", "**")) <> "Yes", "    [Duplicate]", " "), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Date : " + dtVoucherDate.Text, MyFont, Brushes.Black, LeftMarg + 510, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("For Course                : " + txtCourseDescription.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Part              : " + cmbPart.Text, MyFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Form Type                : " + cmbFormType.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Form Number : " + Trim(lblFormNoPrefix.Text) + Trim(txtFormNumber.Text), MyFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Amount                    : ", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            MyFont = Nothing
            MyFont = New Font("Rupee Foradian", 15, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString("` " + Trim(txtAmount.Text), MyFont, Brushes.Black, LeftMarg + 175, YCo_ordinate)
            MyFont = Nothing
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Enrollment Type : " + Trim(cmbEnrollmentType.Text), MyFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Amount In Words      : " + txtInWord.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Candidates's Name     : " + txtName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Father's Name           : " + txtFatherName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("User Name : " + txtUser.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString(Trim(G__COMPANYNAME), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString(Trim(G__COMPANYADDRESSLINE1) + ", " + Trim(G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Authorised Signatory", MyFont, Brushes.Black, LeftMarg + 500, YCo_ordinate)
            LineNo += 1
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            Section = 3
        End If

        ' Reset so that a preview followed by a real print, or a later reprint, again draws both
        ' copies from the top.
        Section = 1


    End Sub
    ''' <summary>
    ''' cmdPrint's visibility doubles as the "saved voucher" marker. PrintVoucher uses it to choose
    ''' between the Print and PrintDuplicate permission, and the layouts use it to decide on the
    ''' duplicate tag.
    ''' </summary>
    Private Sub txtOperation_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOperation.TextChanged
        If Trim(UCase(txtOperation.Text)) = "NEW" Then
            cmdPrint.Visible = False
        Else
            cmdPrint.Visible = True
        End If
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Call PrintVoucher()
    End Sub

    ''' <summary>
    ''' Checks the permission first: Print for an automatic print of a new voucher (button hidden),
    ''' and PrintDuplicate for a reprint (button visible). It then asks frmPrintDialog, with a
    ''' source name that depends on prnMod, whether to print or preview. Any other button choice
    ''' prints nothing.
    ''' </summary>
    Private Sub PrintVoucher()
        Dim prnObj As New frmPrintDialog
        If Perm.Print <> "Y" And cmdPrint.Visible = False Then
            MsgBox("You are not authorised to print voucher.", vbInformation)
            Exit Sub
        End If

        If Perm.PrintDuplicate <> "Y" And cmdPrint.Visible = True Then
            MsgBox("You are not authorised to print duplicate voucher.", vbInformation)
            Exit Sub
        End If
        If prnMod = 1 Then
            prnObj.strSource = "FormSaleReceipt"
        Else
            prnObj.strSource = "FormSaleReceipt2"
        End If
        ' Section is reset before printing so PD_prnMod2 begins with the top copy.
        Section = 1
        prnObj.ShowDialog()
        Dim btn As Short = prnObj.strButtonPressed
        If btn = GC__DIRECTONPRINTER Or btn = GC__PREVIEW Then
            RightAline.Alignment = StringAlignment.Far
            If prnMod = 1 Then
                ' Margins and paper length come from per-mode environment keys. PaperSize works in
                ' hundredths of an inch, so the fixed width of 850 is 8.5 inches.
                PD.DefaultPageSettings.Margins.Left = GetEnvironment("PR_SV_PG_LM", "**")
                PD.DefaultPageSettings.Margins.Top = GetEnvironment("PR_SV_PG_TM", "**")
                PD.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("HalfPage", 850, GetEnvironment("PR_SV_PG_PL", "**"))
            ElseIf prnMod = 2 Then
                PD.DefaultPageSettings.Margins.Left = GetEnvironment("PR_SV_PG_LM2", "**")
                PD.DefaultPageSettings.Margins.Top = GetEnvironment("PR_SV_PG_TM2", "**")
                PD.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("HalfPage", 850, GetEnvironment("PR_SV_PG_PL2", "**"))
            End If
            ' Preview and direct print both use the same PrintDocument. Either way PD_PrintPage
            ' draws the page from the current field values.
            Me.PP.Document = Me.PD
            If btn = GC__PREVIEW Then
                Me.PP.ShowDialog()
            Else : Me.PP.Document.Print()
            End If
        End If
        prnObj = Nothing

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Call SaveData()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Call ExitPoint()
    End Sub

    ''' <summary>
    ''' Cash disables the cheque and draft inputs. SaveData also skips their validation and their
    ''' P_ChequeDDInfo row when Cash is selected.
    ''' </summary>
    Private Sub rdbCash_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbCash.CheckedChanged
        If rdbCash.Checked Then
            lblCheqNo.Enabled = False
            lblDated.Enabled = False
            lblBank.Enabled = False
            dtDated.Enabled = False
            txtCheqNo.Enabled = False
            cmbBankName.Enabled = False
            cmbFavorof.Enabled = False
        Else
            lblCheqNo.Enabled = True
            lblDated.Enabled = True
            lblBank.Enabled = True
            dtDated.Enabled = True
            txtCheqNo.Enabled = True
            cmbBankName.Enabled = True
            cmbFavorof.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Restores the payment mode for the current receipt from P_ChequeDDInfo. A missing row means
    ''' cash and clears the cheque number, bank and favour-of boxes, while the dated picker keeps
    ''' its last value. It depends on txtReceiptNumber already holding the voucher's number.
    ''' </summary>
    Private Sub SetCheqDdDetails()

        '----- Creating New Database Connection Object -----
        Dim Conn As OleDbConnection = New OleDbConnection()
        Conn.ConnectionString = CONSTRING
        Conn.Open()

        '----- Display  Of Cheq/DD Info Details -----
        Dim cmd As OleDbCommand = New OleDbCommand("Select PayType,CheqDDNo,Dated,BankName,InFavorOf From P_ChequeDDInfo Where VType=" & byteV_TYPE & " And VNo=? ", Conn)
        cmd.Parameters.Add(New OleDbParameter("@VNo", txtReceiptNumber.Text))
        Dim dr As OleDbDataReader = cmd.ExecuteReader
        If dr.Read Then
            If Trim(dr.GetString(0)) = "C" Then
                rdbCheque.Checked = True
            Else
                rdbDD.Checked = True
            End If
            txtCheqNo.Text = dr.GetString(1)
            dtDated.Value = dr.GetDateTime(2)
            cmbBankName.Text = dr.GetString(3)
            cmbFavorof.Text = dr.GetString(4)
        Else
            rdbCash.Checked = True
            txtCheqNo.Text = ""
            cmbBankName.Text = ""
            cmbFavorof.Text = ""
        End If
        cmd = Nothing
        dr = Nothing

        '----- Closing Database Connection -----
        Conn.Close()

    End Sub

End Class
