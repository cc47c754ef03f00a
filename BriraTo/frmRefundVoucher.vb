' Records refund (payment) vouchers that pay a student back amounts deposited on open fee
' receipts. A registration number loads the student and fills the grid with each receipt line
' whose deposit still exceeds earlier refunds, and the refund column is edited through the
' floating TxtTemp box laid over the current cell. SaveData checks the entries and then, inside
' one locked transaction, deletes any existing rows for the voucher and inserts the header and
' detail rows again, numbering new vouchers from the table's current maximum. ShowVoucher and the
' Page Up/Page Down keys reload saved vouchers, switching the form to read-only display when the
' user may not edit. Printing runs through PD with one of two layouts chosen at load, and
' form-level fields carry row, position and header/footer state from one PrintPage call to the
' next.
Imports ADODB
Imports System.Data.OleDb
Imports System.Drawing.Printing
Public Class frmRefundVoucher

    ''' <summary>
    ''' Mode the form runs in, compared with GC__ADDNEW, GC__MODIFY, GC__DELETE and GC__DISPLAY
    ''' throughout. Load reads it once to pick the label and the start-up path. ShowVoucher rewrites
    ''' it, and the Ctrl+D path sets it to delete for a single SaveData call.
    ''' </summary>
    Public byteOperation As Byte
    ''' <summary>
    ''' Voucher that Load passes to ShowVoucher when the form opens in modify mode; it has no effect
    ''' in other modes.
    ''' </summary>
    Public lngVoucherNumber As Long
    ''' <summary>
    ''' Permission flags read as "Y"/not "Y" before display, add, modify, delete, print and
    ''' duplicate print.
    ''' </summary>
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(160)
    Dim byteV_TYPE As Byte
    ''' <summary>
    ''' Creator's user code. ShowVoucher reads it from the stored voucher and SaveData writes it
    ''' back on modify, so editing keeps the original owner; a new voucher takes the current user
    ''' instead.
    ''' </summary>
    Dim strUserCode As String
    ''' <summary>
    ''' Scratch number shared by Load, NewVSrNo and SaveData; NewVSrNo overwrites it with a serial
    ''' number, so it holds a voucher number only until the next call.
    ''' </summary>
    Dim lngNewVNo As Long
    ''' <summary>
    ''' While True, TxtTemp_TextChanged does not copy TxtTemp's text into the grid; SaveData raises
    ''' it while it pushes a reformatted cell value back into TxtTemp.
    ''' </summary>
    Dim WantChange As Boolean
    Dim tmpFlag As Boolean
    ''' <summary>
    ''' Creation time written with every insert. Modify and delete read it from the stored row
    ''' first, because modify deletes and reinserts the row and would otherwise lose the original
    ''' time.
    ''' </summary>
    Dim CreateTimeStamp As Date
    ''' <summary>
    ''' The fields from here through RightAline hold print state that must survive between PrintPage
    ''' calls, since each page is a separate event: intRow is the next grid row to draw,
    ''' YCo_ordinate the current vertical position, and the Is... flags record which header and
    ''' footer parts still need drawing.
    ''' </summary>
    Private Page As Long
    Private intRow As Single
    Private MyFont As Font
    Private IsReportHeader As Boolean
    Private IsPageHeader As Boolean
    Private IsReportFooter As Boolean
    Private IsPageFooter As Boolean
    Private LineNo As Single
    Private LinePerPage As Single
    Private YCo_ordinate As Single
    Private LeftMarg, RightMarg As Single
    Private HeightOfNextLine As Single
    Private RightAline As New StringFormat()
    ''' <summary>
    ''' Which copy PD_prnMod2 is drawing on the two-copy sheet: 1 is the upper copy, 2 the lower.
    ''' PrintVoucher sets it to 1 before every print.
    ''' </summary>
    Dim Section As Byte
    ''' <summary>
    ''' Print layout: 1 gives the paginated single copy (PD_prnMod1), 2 the two copies on one sheet
    ''' (PD_prnMod2). Set once in Load from the "VoucherPrintOn" setting.
    ''' </summary>
    Dim prnMod As Byte
    Private Sub frmRefundVoucher_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' This connection serves only the new-voucher-number query below and is closed at the end
        ' of Load.
        Dim MY_TCONN As Object = New OleDbConnection
        MY_TCONN.ConnectionString = ConString
        MY_TCONN.Open()

        MdiParent = MDIParent1
        byteV_TYPE = 103 'Refund Voucher Type


        ' Only the exact text "Ledger" (after trimming) selects the two-copy layout; any other
        ' value, including a missing setting, gives the single-copy layout.
        If Trim(CommonLibrary.GetCoockie("VoucherPrintOn")) = "Ledger" Then
            prnMod = 2
        Else
            prnMod = 1
        End If
        txtUser.Text = Trim(CommonLibrary.G__CURRENT_UNAME) + " (" + Trim(CommonLibrary.G__CURRENT_UID) + ")"

        'Display Date
        dtVoucherDate.Text = CommonLibrary.G__CUR_DATE
        ' With the "SameAsCurDate" policy the voucher date stays at the current date and cannot be
        ' changed on this form.
        If Trim(CommonLibrary.G__VOUCHER_DATE_POLICY) = "SameAsCurDate" Then
            dtVoucherDate.Enabled = False
        End If

        ' Grid layout shared with PrintInfo and ShowVoucher, which repeat this block. Columns 0 to
        ' 4 have zero width: 0 keeps the receipt's voucher type code, 1 its fee head code, 2 its
        ' date already turned into a database literal, and 3 and 4 stay empty. Columns 5 to 10 are
        ' shown. SaveData and the print routines read columns 0, 1, 2, 5, 6 to 10 by index, so a
        ' change here must be made in all three copies and in those readers.
        With Grid
            .Clear()
            .FormatString = "Against_V_Type|FH_Code|strDate|||<Receipt No.|<Receipt Type|<Dated|<Particular|>Balance Amount|>Refund Amount"

            ' Two rows give the fixed header row 0 plus one data row; rows are added as lines are
            ' loaded.
            .Rows = 2
            .set_ColWidth(0, 0)
            .set_ColWidth(1, 0)
            .set_ColWidth(2, 0)
            .set_ColWidth(3, 0)
            .set_ColWidth(4, 0)

            .set_ColWidth(5, 1200)
            .set_ColWidth(6, 2300)
            .set_ColWidth(7, 1500)
            .set_ColWidth(8, 3100)
            .set_ColWidth(9, 1600)
            .set_ColWidth(10, 1600)
        End With

        ' If this changes TxtTemp's text, TxtTemp_TextChanged writes the empty string into the
        ' current cell and recomputes the total.
        TxtTemp.Text = ""

        'Set Operation Label
        If byteOperation = GC__ADDNEW Then
            txtOperation.Text = "NEW"
        ElseIf byteOperation = GC__MODIFY Then
            txtOperation.Text = "MODIFY"
        ElseIf byteOperation = GC__DELETE Then
            txtOperation.Text = "DELETE"
        Else
            txtOperation.Text = "DISPLAY"
        End If
        'Show Voucher Number
        If byteOperation = GC__ADDNEW Then
            ' The number shown for a new voucher is the highest V_No of this voucher type plus
            ' one, over every financial year. It is only a preview: SaveData computes it again
            ' under a table lock, so it can change if another voucher is saved first.
            Dim MyCmdForNewV As New OleDbCommand("Select Max(V_No) From P_RefundVoucher Where V_Type=" + CStr(byteV_TYPE) + " ", MY_TCONN)
            ' Max over no rows returns a database null whose ToString is "", so an empty table
            ' starts at 0 and the first voucher becomes 1. For example, a highest V_No of 57 gives
            ' 58.
            If MyCmdForNewV.ExecuteScalar().ToString = "" Then
                lngNewVNo = 0
            Else
                lngNewVNo = MyCmdForNewV.ExecuteScalar()
            End If
            lngNewVNo = lngNewVNo + 1
            txtVoucherNumber.Text = lngNewVNo
            MyCmdForNewV = Nothing
            ' A new voucher starts in book 1 with the next free serial number of that book.
            txtBookNo.Text = 1
            txtVSrNo.Text = NewVSrNo(txtBookNo.Text)
        ElseIf byteOperation = GC__MODIFY Then
            ' ShowVoucher may turn the mode into display if the user may not edit this voucher.
            ShowVoucher(lngVoucherNumber)
        End If

        Me.txtRegistrationNumber.Focus()
        MY_TCONN.Close()
    End Sub

    Private Sub frmRefundVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        Dim iKeyAscii As Short
        iKeyAscii = Asc(e.KeyChar)
        ' Escape closes the form through ExitPoint. Enter acts as Tab everywhere except in
        ' TxtTemp, where TxtTemp_KeyDown uses Enter to move through the grid rows.
        If iKeyAscii = Keys.Escape Then
            ExitPoint()
        ElseIf iKeyAscii = Keys.Enter And Not Me.ActiveControl.Name = TxtTemp.Name Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        ' The key is passed back unchanged; setting iKeyAscii to 0 is the pattern used in this
        ' form to drop a key.
        e.KeyChar = Chr(iKeyAscii)
        If iKeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmRefundVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim iKeyCode As Short, Shift As Short
        iKeyCode = e.KeyCode
        ' Dividing KeyData by &H10000 isolates the modifier bits: Shift gives 1, Ctrl 2, Alt 4,
        ' added together. So Shift = 2 means Ctrl alone, and Ctrl+Shift+S (3) does not match.
        Shift = e.KeyData \ &H10000
        ' Ctrl+S saves in every mode except display.
        If iKeyCode = Keys.S And Shift = 2 And Not byteOperation = GC__DISPLAY Then        'Ctrl+S
            SaveData()
        ElseIf iKeyCode = Keys.D And Shift = 2 And Not byteOperation = GC__ADDNEW And Not byteOperation = GC__DISPLAY Then    'Ctrl+D   
            ' Ctrl+D on a saved voucher switches to delete for one SaveData call. A completed save
            ' closes and disposes the form; if the user declines or a check fails, the form is
            ' still open and goes back to modify.
            byteOperation = GC__DELETE
            txtOperation.Text = "DELETE"
            SaveData()
            If Not Me.IsDisposed Then byteOperation = GC__MODIFY : txtOperation.Text = "MODIFY"
        ElseIf iKeyCode = Keys.C And Shift = 2 And byteOperation = GC__MODIFY Then            'Ctrl+C
            ' Ctrl+C toggles the cancel mark in modify mode only; the mark is stored as Flag 'C'
            ' at the next save.
            CancelVoucher()
        ElseIf iKeyCode = Keys.F And Shift = 2 And byteOperation = GC__ADDNEW And Me.ActiveControl.Name = Me.txtRegistrationNumber.Name Then            'Ctrl+F 
            ' Ctrl+F looks up a registration number, but only for a new voucher while the
            ' registration box has focus.
            ShowFindAndSetRegistrationNo(Me.txtRegistrationNumber)
        ElseIf iKeyCode = Keys.PageUp Then              'Page Up
            Dim PreVNo As Long
            ' SuppressKeyPress keeps Page Up/Page Down from also reaching the focused control.
            e.SuppressKeyPress = True
            ' PreVoucherNumber returns 0 when no earlier voucher is visible to this user. In that
            ' case this form is closed and a fresh new-voucher form opens in its place.
            PreVNo = PreVoucherNumber()
            If PreVNo > 0 Then
                ShowVoucher(PreVNo)
            Else
                Me.Close()
                ShowRefundVoucher(GC__ADDNEW, 0)

            End If
        ElseIf iKeyCode = Keys.PageDown Then            'Page Down
            Dim NextVNo As Long
            e.SuppressKeyPress = True
            ' Same as Page Up but moving forward; past the last visible voucher a fresh
            ' new-voucher form replaces this one.
            NextVNo = NextVoucherNumber()
            If NextVNo > 0 Then
                ShowVoucher(NextVNo)

            Else
                Me.Close()

                ShowRefundVoucher(GC__ADDNEW, 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the next serial in a book: the highest VSrNo for the current financial year, this
    ''' voucher type and BookNo, plus one, or 1 when the book is empty. For example, serials 1 to 14
    ''' in book 2 give 15. BookNo is a Byte, so the text passed in must convert to a value from 0 to
    ''' 255. The result also overwrites lngNewVNo.
    ''' </summary>
    Private Function NewVSrNo(ByVal BookNo As Byte) As Long            'BY DEFAULT RETURNS NEXT SR NUMBER
        Dim MY_TCONN As Object = New OleDbConnection
        MY_TCONN.ConnectionString = ConString
        MY_TCONN.Open()
        Dim MyCmdForNewVSrNo As New OleDbCommand("Select Max(VSrNo) From P_RefundVoucher Where FinYearCode=" + CStr(G__CUR_FINYEARCODE) + " And V_Type=" + CStr(byteV_TYPE) + " And BookNo=" + CStr(BookNo) + "", MY_TCONN)
        If MyCmdForNewVSrNo.ExecuteScalar().ToString = "" Then
            lngNewVNo = 0
        Else
            lngNewVNo = MyCmdForNewVSrNo.ExecuteScalar()
        End If
        lngNewVNo = lngNewVNo + 1
        NewVSrNo = lngNewVNo
        MyCmdForNewVSrNo = Nothing
        MY_TCONN.Close()
    End Function

    ''' <summary>
    ''' Returns the smallest V_No of this type above the one on screen, or 0 when there is none.
    ''' Users of type "A" step through every voucher; other users only see vouchers whose UserCode
    ''' is their own. txtVoucherNumber must hold a number for CLng.
    ''' </summary>
    Private Function NextVoucherNumber() As Long
        Dim MY_TCONN As Object = New OleDbConnection
        MY_TCONN.ConnectionString = ConString
        MY_TCONN.Open()

        Dim MyCmd As OleDbCommand

        ' OleDb parameters are positional, so they are added in the order of the ? marks: UserCode
        ' before V_No.
        If Trim(G__CURRENT_UTYPE) = "A" Then
            MyCmd = New OleDbCommand("Select Min(V_No) From P_RefundVoucher Where V_Type=" + CStr(byteV_TYPE) + " And V_No>? ", MY_TCONN)
            MyCmd.Parameters.Add(New OleDbParameter("@V_No", CLng(txtVoucherNumber.Text)))
        Else
            MyCmd = New OleDbCommand("Select Min(V_No) From P_RefundVoucher Where V_Type=" + CStr(byteV_TYPE) + " And UserCode=? And V_No>? ", MY_TCONN)
            MyCmd.Parameters.Add(New OleDbParameter("@UserCode", G__CURRENT_UID))
            MyCmd.Parameters.Add(New OleDbParameter("@V_No", CLng(txtVoucherNumber.Text)))
        End If

        If MyCmd.ExecuteScalar().ToString = "" Then
            NextVoucherNumber = 0
        Else
            NextVoucherNumber = MyCmd.ExecuteScalar()

        End If

        MyCmd = Nothing
        MY_TCONN.Close()
    End Function
    ''' <summary>
    ''' Mirror of NextVoucherNumber: the largest V_No below the current one under the same user
    ''' filter, or 0 when none is visible.
    ''' </summary>
    Private Function PreVoucherNumber() As Long
        Dim MY_TCONN As Object = New OleDbConnection
        MY_TCONN.ConnectionString = ConString
        MY_TCONN.Open()

        Dim MyCmd As OleDbCommand

        'Get Pre Voucher
        If Trim(G__CURRENT_UTYPE) = "A" Then
            MyCmd = New OleDbCommand("Select Max(V_No) From P_RefundVoucher Where V_Type=" + CStr(byteV_TYPE) + " And V_No<? ", MY_TCONN)
            MyCmd.Parameters.Add(New OleDbParameter("@V_No", CLng(txtVoucherNumber.Text)))
        Else
            MyCmd = New OleDbCommand("Select Max(V_No) From P_RefundVoucher Where V_Type=" + CStr(byteV_TYPE) + " And UserCode=? And V_No<? ", MY_TCONN)
            MyCmd.Parameters.Add(New OleDbParameter("@UserCode", G__CURRENT_UID))
            MyCmd.Parameters.Add(New OleDbParameter("@V_No", CLng(txtVoucherNumber.Text)))
        End If

        If MyCmd.ExecuteScalar().ToString = "" Then
            PreVoucherNumber = 0
        Else
            PreVoucherNumber = MyCmd.ExecuteScalar()
        End If

        MyCmd = Nothing
        MY_TCONN.Close()
    End Function

    Private Sub txtVSrNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVSrNo.KeyPress
        Dim iKeyAscii As Short
        iKeyAscii = Asc(e.KeyChar)
        ' GetDigit gets the current text and the key with the Unsignedint mode; when it leaves
        ' iKeyAscii at 0 the key is marked handled and never reaches the box.
        GetDigit(Me.txtVSrNo.Text, iKeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(iKeyAscii)
        If iKeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtBookNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBookNo.KeyPress
        Dim iKeyAscii As Short
        iKeyAscii = Asc(e.KeyChar)
        GetDigit(Me.txtBookNo.Text, iKeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(iKeyAscii)
        If iKeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' First checks whether the new book and the current serial already name a saved voucher and,
    ''' if so, shows it (which switches to modify). Only then, still in add mode, is the serial
    ''' reset to the next free one for the new book.
    ''' </summary>
    Private Sub txtBookNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBookNo.LostFocus
        CheckExistanceOfVoucher()
        If byteOperation = GC__ADDNEW And Trim(txtBookNo.Text) <> "" Then txtVSrNo.Text = NewVSrNo(txtBookNo.Text)
    End Sub

    Private Sub txtVSrNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVSrNo.LostFocus
        CheckExistanceOfVoucher()
    End Sub

    ''' <summary>
    ''' Lets the user open a saved voucher by typing its book and serial. Both boxes must be filled;
    ''' GetRefundVnoBySrNo returning 0 means no match and leaves the form alone.
    ''' </summary>
    Private Sub CheckExistanceOfVoucher()
        If Not Trim(txtBookNo.Text) = "" And Not Trim(txtVSrNo.Text) = "" Then
            Dim vno As Long
            vno = GetRefundVnoBySrNo(G__CUR_FINYEARCODE, byteV_TYPE, txtBookNo.Text, txtVSrNo.Text)
            If Not vno = 0 Then
                Me.txtVoucherNumber.Text = vno
                ' ShowVoucher switches the form to modify and locks the book and serial boxes, so
                ' further focus changes do not repeat this lookup.
                ShowVoucher(vno)
            End If
        End If
    End Sub
    Private Sub txtVoucherNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVoucherNumber.KeyPress
        Dim iKeyAscii As Short
        iKeyAscii = Asc(e.KeyChar)
        GetDigit(Me.txtVoucherNumber.Text, iKeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(iKeyAscii)
        If iKeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtRegistrationNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegistrationNumber.KeyPress
        Dim iKeyAscii As Short
        iKeyAscii = Asc(e.KeyChar)
        GetDigit(Me.txtRegistrationNumber.Text, iKeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(iKeyAscii)
        If iKeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' A filled registration box triggers PrintInfo, which reloads the student and the refundable
    ''' receipt lines and discards any grid edits made so far.
    ''' </summary>
    Private Sub txtRegistrationNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRegistrationNumber.LostFocus
        If Trim(txtRegistrationNumber.Text) <> "" Then
            PrintInfo(txtRegistrationNumber.Text)
        End If
    End Sub

    ''' <summary>
    ''' Loads the student for RegNo and rebuilds the grid with every fee receipt line that still has
    ''' money left to refund. The balance of a line is its deposited amount minus the sum of refunds
    ''' already recorded against the same receipt and fee head. The refund column starts at that
    ''' balance, and the total is recomputed at the end.
    ''' </summary>
    Private Sub PrintInfo(ByVal RegNo As Long)
        Dim MYCMD1 As OleDbCommand
        Dim MYCMD2 As OleDbCommand
        Dim MYREADER1 As OleDbDataReader
        Dim MYREADER2 As OleDbDataReader
        Dim intCntr As Integer
        Dim AmtRefunded As Double

        Dim MY_TCONN As Object = New OleDbConnection
        MY_TCONN.ConnectionString = ConString
        MY_TCONN.Open()

        ' Cleared first, so an unknown registration number leaves the student fields blank rather
        ' than showing the previous student.
        txtStudentName.Text = ""
        txtFatherName.Text = ""
        txtCourse.Text = ""

        With Grid
            .Clear()
            .FormatString = "Against_V_Type|FH_Code|strDate|||<Receipt No.|<Receipt Type|<Dated|<Particular|>Balance Amount|>Refund Amount"

            .Rows = 2
            .set_ColWidth(0, 0)
            .set_ColWidth(1, 0)
            .set_ColWidth(2, 0)
            .set_ColWidth(3, 0)
            .set_ColWidth(4, 0)

            .set_ColWidth(5, 1200)
            .set_ColWidth(6, 2300)
            .set_ColWidth(7, 1500)
            .set_ColWidth(8, 3100)
            .set_ColWidth(9, 1600)
            .set_ColWidth(10, 1600)
        End With
        TxtTemp.Text = ""

        ' When no student has this number the method stops after the message with an empty grid,
        ' so SaveData later rejects the voucher for its zero total.
        MYCMD1 = New OleDbCommand("Select StudentName,FatherName,CourseCode From P_Student Where Registration_No=" + CStr(RegNo) + " ", MY_TCONN)
        MYREADER1 = MYCMD1.ExecuteReader()
        If MYREADER1.Read Then
            txtStudentName.Text = MYREADER1.GetString(0)
            txtFatherName.Text = MYREADER1.GetString(1)
            txtCourse.Text = GetCourseDescToCourseCode(MYREADER1.GetString(2))
        Else
            MsgBox("Invalid Registration Number.", MsgBoxStyle.Critical)
            Me.txtRegistrationNumber.Focus()
            MY_TCONN.Close()
            Exit Sub
        End If
        MYCMD1 = Nothing
        MYREADER1 = Nothing

        ' Joins each receipt header to its detail lines on V_No and V_Type, keeping receipts of
        ' this registration with Flag 'O' and only fee heads whose FH_Type is 'R'. Each row gives
        ' number, type, date, fee head and deposited amount.
        MYCMD1 = New OleDbCommand("Select P_FeeVoucher.V_No,P_FeeVoucher.V_Type,V_Date,FH_Code,Amt_Deposited From P_FeeVoucher,P_FeeVoucherDetails Where Registration_No=" + CStr(RegNo) + " And Flag='O' And P_FeeVoucher.V_No=P_FeeVoucherDetails.V_No And P_FeeVoucher.V_Type=P_FeeVoucherDetails.V_Type And FH_Code In (Select FH_Code From P_FeeHeads Where FH_Type ='R')", MY_TCONN)

        MYREADER1 = MYCMD1.ExecuteReader()
        intCntr = 1
        While MYREADER1.Read
            ' The refund lookup runs while MYREADER1 is still open on the same connection, once
            ' per receipt line, and matches the receipt number, type and fee head.
            MYCMD2 = New OleDbCommand("Select AmtRefunded From P_RefundAgainstDetails Where Against_V_No=" + CStr(MYREADER1.GetInt64(0)) + " And Against_V_Type=" + CStr(MYREADER1.GetByte(1)) + " And FH_Code=? ", MY_TCONN)
            MYCMD2.Parameters.Add(New OleDbParameter("@FH_Code", MYREADER1.GetString(3)))
            MYREADER2 = MYCMD2.ExecuteReader()
            AmtRefunded = 0
            While MYREADER2.Read
                ' Refunds recorded by all refund vouchers are added together. For example, a
                ' deposit of 5000 with earlier refunds of 1500 and 1000 leaves 2500. If the
                ' refunds reach 5000, the line is skipped.
                AmtRefunded = AmtRefunded + MYREADER2.GetDouble(0)
            End While
            MYCMD2 = Nothing
            MYREADER2 = Nothing
            ' Only lines with a positive balance get a row; intCntr is the next free grid row and
            ' advances only when a row is written.
            If MYREADER1.GetDouble(4) - AmtRefunded > 0 Then

                'Store Against_V_Type
                Grid.Col = 0
                Grid.Row = intCntr
                Grid.Text = MYREADER1.GetByte(1) '104

                'Store FH_Code in hidden Column
                Grid.Col = 1
                Grid.Row = intCntr
                Grid.Text = MYREADER1.GetString(3)  '"FH_Code" In P_FeeVoucherDetails 

                'Store exact Date in hidden Column  
                Grid.Col = 2
                Grid.Row = intCntr
                ' The date is converted here into the literal that MakeDateConstForUpdt builds for
                ' the database in use. SaveData places this text unquoted into its insert, so it
                ' must already be a valid date literal.
                Grid.Text = MakeDateConstForUpdt(MYREADER1.GetDateTime(2), CommonLibrary.G__DATABASE_ENV)

                'Set Against_V_No
                Grid.Col = 5
                Grid.Row = intCntr
                TxtTemp.Text = MYREADER1.GetInt64(0) '"V_No" In P_FeeVoucher

                'Set Against_V_Type
                Grid.Col = 6
                Grid.Row = intCntr
                ' The type name is shown here, while the numeric type saved in column 0 is what
                ' SaveData writes.
                TxtTemp.Text = GetVoucherTypeNameToCode(MYREADER1.GetByte(1)) '"V_Type" In P_FeeVoucher so Earlier Stored '104 

                'Set Against_V_Date
                Grid.Col = 7
                Grid.Row = intCntr
                TxtTemp.Text = Format(MYREADER1.GetDateTime(2), "dd-MMM-yyyy") '"V_Date" In P_FeeVoucher so "V_Date" must be Bill Date

                'Set FH_Code
                Grid.Col = 8
                Grid.Row = intCntr
                ' The fee head description is shown here; SaveData uses the code kept in column 1.
                TxtTemp.Text = GetFH_DescToFH_Code(MYREADER1.GetString(3))    

                'Set Against_Amt_Balance
                Grid.Col = 9
                Grid.Row = intCntr
                TxtTemp.Text = FormatNum(MYREADER1.GetDouble(4) - AmtRefunded, 2)

                'Set Amount Refund Amount By Default To balance Amt
                Grid.Col = 10
                Grid.Row = intCntr
                ' The refund starts at the full balance. The user can lower it, and SaveData
                ' refuses any row whose refund is above its balance.
                TxtTemp.Text = FormatNum(MYREADER1.GetDouble(4) - AmtRefunded, 2)

                ' Each kept line adds a row, so the grid always ends with one blank row. For
                ' example, three kept lines take Rows from 2 to 5, and the trim below brings it to
                ' 4: the header plus three lines.
                Grid.Rows = Grid.Rows + 1
                intCntr = intCntr + 1
            End If
        End While

        ' With no kept lines Rows drops to 1, leaving only the header, which is why the current
        ' row is moved to 1 only when it is above 0.
        Grid.Rows = Grid.Rows - 1
        Grid.Col = 10
        If Grid.Row > 0 Then Grid.Row = 1

        SetTotalAmount()

        ' A zero total means nothing is refundable: the message is shown and the refund editor is
        ' disabled.
        If Val(DeformatNum(txtAmount.Text)) = 0 Then
            txtMsg.Visible = True
            TxtTemp.Enabled = False
        Else
            txtMsg.Visible = False
            TxtTemp.Enabled = True
        End If

        MY_TCONN.Close()
    End Sub

    ''' <summary>
    ''' Needs the display permission. Loads the header from P_RefundVoucher, decides whether the
    ''' user may edit, then refills the grid from the stored detail rows. Balance and refund amounts
    ''' are shown as saved and are not recomputed. A missing voucher leaves the form as it was.
    ''' </summary>
    Private Sub ShowVoucher(ByVal VoucherNumber As Long)
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display the voucher.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim MyCommand1 As OleDbCommand
        Dim MyCommand2 As OleDbCommand
        Dim MyReader1 As OleDbDataReader
        Dim MyReader2 As OleDbDataReader
        Dim intCntr As Integer

        Dim MY_TCONN As Object = New OleDbConnection
        MY_TCONN.ConnectionString = ConString
        MY_TCONN.Open()

        txtMsg.Visible = False
        TxtTemp.Enabled = True

        'Set data of the Voucher

        MyCommand1 = New OleDbCommand("Select V_No,V_Type,V_Date,Registration_No,UserCode,Narration,BookNo,VSrNo,Flag From P_RefundVoucher Where V_No=" + CStr(VoucherNumber) + " And V_Type=" + CStr(byteV_TYPE) + " ", MY_TCONN)
        MyReader1 = MyCommand1.ExecuteReader()
        If MyReader1.Read Then
            ' A found voucher opens for editing with its identity fields locked, so a save can
            ' only rewrite this voucher number.
            byteOperation = GC__MODIFY
            txtOperation.Text = "MODIFY"
            txtVoucherNumber.Enabled = False
            txtRegistrationNumber.Enabled = False
            Me.txtBookNo.Enabled = False
            Me.txtVSrNo.Enabled = False

            Me.txtBookNo.Text = MyReader1.GetInt16(6)
            Me.txtVSrNo.Text = MyReader1.GetInt64(7)
            txtVoucherNumber.Text = MyReader1.GetInt64(0)
            dtVoucherDate.Text = Format(MyReader1.GetDateTime(2), "dd-MMM-yyyy")
            txtUser.Text = Trim(GetUserNameToCode(MyReader1.GetString(4))) + " (" + MyReader1.GetString(4) + ")"
            strUserCode = MyReader1.GetString(4)
            txtNarration.Text = Trim(MyReader1.GetString(5))


            ' Flag 'C' shows the cancel label; CancelVoucher toggles it and SaveData writes 'C' or
            ' 'O' back from its visibility.
            If Trim(MyReader1.GetString(8)) = "C" Then
                lblCancelVoucher.Visible = True
            Else
                lblCancelVoucher.Visible = False
            End If

            ' Everyone except the user "ADMIN" gets read-only display when the voucher date is on
            ' or before the admin lock date, or when someone else created the voucher. For
            ' example, a user opening another user's voucher dated after the lock date still gets
            ' display. The voucher number box is enabled again so another number can be typed.
            If Not Trim(G__CURRENT_UID) = "ADMIN" And ((MyReader1.GetDateTime(2) <= G__ADMIN_LOCK_DATE) Or ((Not Trim(G__CURRENT_UID) = Trim(MyReader1.GetString(4))))) Then
                byteOperation = GC__DISPLAY
                txtOperation.Text = "DISPLAY"
                txtVoucherNumber.Enabled = True
            End If

            'Selection of Registration Data
            MyCommand2 = New OleDbCommand("Select StudentName,FatherName,CourseCode From P_Student Where Registration_No=" + CStr(MyReader1.GetInt64(3)) + " ", MY_TCONN)
            MyReader2 = MyCommand2.ExecuteReader()

            If MyReader2.Read Then
                txtRegistrationNumber.Text = MyReader1.GetInt64(3)
                txtStudentName.Text = MyReader2.GetString(0)
                txtFatherName.Text = MyReader2.GetString(1)
                txtCourse.Text = GetCourseDescToCourseCode(MyReader2.GetString(2))
            End If

            MyCommand2 = Nothing
            MyReader2 = Nothing

        Else
            ' An unknown voucher number changes nothing but returns focus to the voucher number
            ' box.
            txtVoucherNumber.Focus()
            MyCommand1 = Nothing
            MyReader1 = Nothing
            MY_TCONN.Close()
            Exit Sub
        End If
        tmpFlag = True

        With Grid
            .Clear()
            .FormatString = "Against_V_Type|FH_Code|strDate|||<Receipt No.|<Receipt Type|<Dated|<Particular|>Balance Amount|>Refund Amount"

            .Rows = 2
            .set_ColWidth(0, 0)
            .set_ColWidth(1, 0)
            .set_ColWidth(2, 0)
            .set_ColWidth(3, 0)
            .set_ColWidth(4, 0)

            .set_ColWidth(5, 1200)
            .set_ColWidth(6, 2300)
            .set_ColWidth(7, 1500)
            .set_ColWidth(8, 3100)
            .set_ColWidth(9, 1600)
            .set_ColWidth(10, 1600)
        End With
        TxtTemp.Text = ""

        ' MyReader1 is still on the header row here, so GetInt64(0) reads this voucher's number
        ' before the variable is replaced by the detail reader.
        MyCommand1 = New OleDbCommand("Select Against_V_No,Against_V_Type,Against_V_Date,FH_Code,AmtBalance,AmtRefunded From P_RefundAgainstDetails Where V_No=" + CStr(MyReader1.GetInt64(0)) + " And V_Type=" + CStr(byteV_TYPE) + " ", MY_TCONN)
        MyReader1 = MyCommand1.ExecuteReader()
        intCntr = 1
        While MyReader1.Read

            'Store Against_V_Type
            Grid.Col = 0
            Grid.Row = intCntr
            Grid.Text = MyReader1.GetByte(1)

            'Store FH_Code in hidden Column
            Grid.Col = 1
            Grid.Row = intCntr
            Grid.Text = MyReader1.GetString(3)  '"FH_Code" In P_FeeVoucherDetails 

            'Store exact Date in hidden Column  
            Grid.Col = 2
            Grid.Row = intCntr
            Grid.Text = MakeDateConstForUpdt(MyReader1.GetDateTime(2), CommonLibrary.G__DATABASE_ENV)

            'Set Against_V_No
            Grid.Col = 5
            Grid.Row = intCntr
            TxtTemp.Text = MyReader1.GetInt64(0) '"V_No" In P_FeeVoucher

            'Set Against_V_Type
            Grid.Col = 6
            Grid.Row = intCntr
            TxtTemp.Text = GetVoucherTypeNameToCode(MyReader1.GetByte(1)) '"V_Type" In P_FeeVoucher so Earlier Stored '104 

            'Set Against_V_Date
            Grid.Col = 7
            Grid.Row = intCntr
            TxtTemp.Text = Format(MyReader1.GetDateTime(2), "dd-MMM-yyyy") '"V_Date" In P_FeeVoucher so "V_Date" must be Bill Date

            'Set FH_Code
            Grid.Col = 8
            Grid.Row = intCntr
            TxtTemp.Text = GetFH_DescToFH_Code(MyReader1.GetString(3))

            'Set Against_Amt_Balance
            Grid.Col = 9
            Grid.Row = intCntr
            ' The balance column shows AmtBalance as saved with the voucher.
            TxtTemp.Text = FormatNum(MyReader1.GetDouble(4), 2)

            'Set Amount Refund Amount By Default To balance Amt
            Grid.Col = 10
            Grid.Row = intCntr
            TxtTemp.Text = FormatNum(MyReader1.GetDouble(5), 2)

            Grid.Rows = Grid.Rows + 1
            intCntr = intCntr + 1
        End While

        ' Removes the trailing blank row, as in PrintInfo; the current row is set to the first
        ' data row afterwards.
        Grid.Rows = Grid.Rows - 1
        Grid.Col = 10
        Grid.Row = 1

        'Set Total Amount
        SetTotalAmount()

        MyCommand2 = Nothing
        MyReader2 = Nothing
        MyCommand1 = Nothing
        MyReader1 = Nothing
        tmpFlag = False
        MY_TCONN.Close()
    End Sub

    ''' <summary>
    ''' Adds up the refund column over every data row, from 1 to Rows - 1, skipping the header. For
    ''' example, "1,500.00" and "250.50" total 1750.5, shown with two decimals, with NumWord giving
    ''' the words. It runs after each change to TxtTemp, so the total follows every keystroke.
    ''' </summary>
    Private Sub SetTotalAmount()
        Dim Amt As Double
        Dim i As Integer
        Dim TotalFloat As Double
        For i = 1 To Grid.Rows - 1
            Amt = DeformatNum(Trim(Grid.get_TextMatrix(i, 10)))
            TotalFloat = TotalFloat + Amt
        Next i

        txtAmount.Text = FormatNumber(TotalFloat, 2)
        txtAmtInWords.Text = NumWord(TotalFloat)
    End Sub

    ''' <summary>
    ''' The registration box is emptied before closing, so its LostFocus handler finds it blank and
    ''' does not reload the student.
    ''' </summary>
    Private Sub ExitPoint()
        Me.txtRegistrationNumber.Text = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Toggles the cancel mark in modify mode only; nothing is stored until SaveData writes the
    ''' Flag.
    ''' </summary>
    Private Sub CancelVoucher()
        If byteOperation = GC__MODIFY Then
            If lblCancelVoucher.Visible = True Then
                lblCancelVoucher.Visible = False
            Else
                lblCancelVoucher.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks run in this order: permissions, display mode, field checks in screen order, per-row
    ''' limits, then confirmation through ShowQuit (MYQUIT = YES means go ahead). Nothing is written
    ''' before the transaction below.
    ''' </summary>
    Private Sub SaveData()
        ' Permissions are checked against the mode at call time; on the Ctrl+D path the mode is
        ' already delete.
        If Perm.AddNew <> "Y" And byteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new voucher.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Modify <> "Y" And byteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify voucher.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Delete <> "Y" And byteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete voucher.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Opened before the display-mode check, so every early exit below closes it first.
        Dim MY_TCONN As Object = New OleDbConnection
        MY_TCONN.ConnectionString = ConString
        MY_TCONN.Open()

        If byteOperation = GC__DISPLAY Then
            MY_TCONN.Close()
            Exit Sub
        End If

        If Trim(txtBookNo.Text) = "" Then
            MsgBox("Book Number Should Not Be Blank.", MsgBoxStyle.Critical)
            Me.txtBookNo.Focus()
            MY_TCONN.Close()
            Exit Sub
        End If

        If Trim(txtVSrNo.Text) = "" Then
            MsgBox("Receipt Number Should Not Be Blank.", MsgBoxStyle.Critical)
            Me.txtVSrNo.Focus()
            MY_TCONN.Close()
            Exit Sub
        End If

        ' The voucher date must fall within the current financial year.
        If Not IsVDateIsCurFinYear(dtVoucherDate.Value) Then
            MsgBox("Receipt Date Should Be Within Current Financial Year.", MsgBoxStyle.Critical)
            Me.dtVoucherDate.Focus()
            MY_TCONN.Close()
            Exit Sub
        End If

        If Trim(txtVoucherNumber.Text) = "" Then
            MsgBox("Voucher Number Should Not Be Blank.", MsgBoxStyle.Critical)
            Me.txtVoucherNumber.Focus()
            MY_TCONN.Close()
            Exit Sub
        End If

        If Trim(txtRegistrationNumber.Text) = "" Then
            MsgBox("Registration Number Should Not Be Blank.", MsgBoxStyle.Critical)
            Me.txtRegistrationNumber.Focus()
            MY_TCONN.Close()
            Exit Sub
        End If

        ' A zero total, for example when no refundable lines were loaded, stops the save and sends
        ' focus back to the registration number.
        If Val(DeformatNum(Trim(txtAmount.Text))) = 0 Then
            MsgBox("Voucher Must Contains Some Amount.", MsgBoxStyle.Critical)
            Me.txtRegistrationNumber.Focus()
            MY_TCONN.Close()
            Exit Sub
        End If

        ' If the user is still in the refund column, that cell is reformatted to two decimals now,
        ' as Grid_LeaveCell would do. WantChange keeps TxtTemp_TextChanged from writing the value
        ' back while TxtTemp is synced to it.
        If Grid.Col = 10 Then
            WantChange = True
            Grid.set_TextMatrix(Grid.Row, Grid.Col, FormatNum(DeformatNum(Trim(Grid.get_TextMatrix(Grid.Row, 10))), 2))
            TxtTemp.Text = Grid.get_TextMatrix(Grid.Row, Grid.Col)
            WantChange = False
        End If

        Dim intChkRow As Integer
        ' Every row's refund must not exceed its balance; equal is allowed. For example, a balance
        ' of 2,500.00 with a refund of 3000 stops the save and moves the cursor to that row.
        For intChkRow = 1 To Grid.Rows - 1
            If Val(DeformatNum(Trim(Grid.get_TextMatrix(intChkRow, 10)))) > Val(DeformatNum(Trim(Grid.get_TextMatrix(intChkRow, 9)))) Then
                MsgBox("Refund Amount Should Not Exceed Balance Amount.", MsgBoxStyle.Critical)
                Grid.Col = 10
                Grid.Row = intChkRow
                MY_TCONN.Close()
                Exit Sub
            End If
        Next intChkRow

        ShowQuit(byteOperation)

        ' If the user declines, nothing is written; a declined delete also puts the mode back to
        ' modify.
        If MYQUIT = YES Then

            ' The lock date check runs after confirmation and applies to every user type except
            ' "A"; a date on the lock date counts as locked.
            If dtVoucherDate.Value <= CommonLibrary.G__ADMIN_LOCK_DATE And Not Trim(CommonLibrary.G__CURRENT_UTYPE) = "A" Then
                MsgBox("You Can't Set Voucher Date Before The Admin Lock Date. Meet administrator to unlock it.", MsgBoxStyle.Critical)
                Me.dtVoucherDate.Focus()
                MY_TCONN.Close()
                Exit Sub
            End If

            Dim MyCommand1 As OleDbCommand

            'Select for TimeStamp of the user entery
            If byteOperation = GC__ADDNEW Then
                CreateTimeStamp = Now
            Else
                MyCommand1 = New OleDbCommand("Select CreateTimeStamp From P_RefundVoucher Where V_No=? And V_Type=" + CStr(byteV_TYPE) + " ", MY_TCONN)
                MyCommand1.Parameters.Add(New OleDbParameter("@V_No", CLng(txtVoucherNumber.Text)))
                Dim MyReader1 As OleDbDataReader
                MyReader1 = MyCommand1.ExecuteReader()
                If MyReader1.Read Then
                    CreateTimeStamp = MyReader1.GetDateTime(0)
                End If
                MyCommand1 = Nothing
                MyReader1 = Nothing
            End If

            ' Every write below shares this transaction. committed tells a failure after Commit,
            ' such as one while printing, from one before it, so rollback runs only when nothing
            ' has been committed.
            Dim tran As OleDbTransaction = MY_TCONN.BeginTransaction()
            Dim committed As Boolean = False

            Try

                ' WITH(TABLOCKX,HOLDLOCK) is a SQL Server table hint that takes an exclusive table
                ' lock held until the transaction ends, so two concurrent saves cannot both read
                ' the same maximum. A new voucher takes that maximum plus one, replacing the
                ' number shown at load: if the form showed 58 and someone saved 58 meanwhile, this
                ' voucher becomes 59. Modify and delete keep their own number.
                Dim MyCommand As New OleDbCommand("Select Max(V_No) From P_RefundVoucher WITH(TABLOCKX,HOLDLOCK) Where V_Type=" + CStr(byteV_TYPE) + " ", MY_TCONN)
                MyCommand.Transaction = tran
                Dim MyReader As OleDbDataReader
                If MyCommand.ExecuteScalar().ToString = "" Then
                    lngNewVNo = 0
                Else
                    lngNewVNo = MyCommand.ExecuteScalar()
                End If
                If byteOperation = GC__ADDNEW Then
                    lngNewVNo = lngNewVNo + 1
                    txtVoucherNumber.Text = lngNewVNo
                    MyCommand = Nothing
                End If

                ' Checks whether this book and serial are already used in the current financial
                ' year and type. Adding: a used serial is replaced by the book's highest serial
                ' plus one, so if 15 is taken and the highest is 17, the voucher gets 18.
                ' Modifying always finds its own row, and the serial stays as it is.
                MyCommand = New OleDbCommand("Select VSrNo From P_RefundVoucher WITH(TABLOCKX,HOLDLOCK) Where FinYearCode=" + CStr(G__CUR_FINYEARCODE) + " And V_Type=" + CStr(byteV_TYPE) + " And BookNo=? And VSrNo=?", MY_TCONN)
                MyCommand.Parameters.Add(New OleDbParameter("@BookNo", CLng(txtBookNo.Text)))
                MyCommand.Parameters.Add(New OleDbParameter("@VSrNo", CLng(txtVSrNo.Text)))
                MyCommand.Transaction = tran
                MyReader = MyCommand.ExecuteReader()
                Dim VSrNo As Long
                If MyReader.Read Then
                    MyCommand = New OleDbCommand("Select Max(VSrNo) From P_RefundVoucher WITH(TABLOCKX,HOLDLOCK) Where FinYearCode=" + CStr(G__CUR_FINYEARCODE) + " And V_Type=" + CStr(byteV_TYPE) + " And BookNo=?", MY_TCONN)
                    MyCommand.Parameters.Add(New OleDbParameter("@BookNo", CLng(txtBookNo.Text)))
                    MyCommand.Transaction = tran
                    If MyCommand.ExecuteScalar().ToString = "" Then
                        VSrNo = 0
                    Else
                        VSrNo = MyCommand.ExecuteScalar()
                    End If
                    If byteOperation = GC__ADDNEW Then
                        VSrNo = VSrNo + 1
                        Me.txtVSrNo.Text = VSrNo
                        MyCommand = Nothing
                    End If
                End If

                MyCommand = Nothing
                MyReader = Nothing

                ' A new voucher is owned by whoever saves it; modify keeps the owner read by
                ' ShowVoucher.
                If byteOperation = GC__ADDNEW Then strUserCode = G__CURRENT_UID

                ' Modify works as delete plus insert: the header and every detail row of this
                ' voucher are removed here, and the insert step below writes them again under the
                ' same number. Delete stops after this step.
                If byteOperation = GC__DELETE Or byteOperation = GC__MODIFY Then 'Delete Operation
                    'Delete RefundVoucher
                    MyCommand = New OleDbCommand("Delete From P_RefundVoucher Where V_No=? And V_Type=" + CStr(byteV_TYPE) + " ", MY_TCONN)
                    MyCommand.Parameters.Add(New OleDbParameter("@V_No", CLng(txtVoucherNumber.Text)))
                    MyCommand.Transaction = tran
                    MyCommand.ExecuteNonQuery()
                    MyCommand = Nothing

                    'Delete RefundAgainstDetails
                    MyCommand = New OleDbCommand("Delete From P_RefundAgainstDetails Where V_No=? And V_Type=" + CStr(byteV_TYPE) + " ", MY_TCONN)
                    MyCommand.Parameters.Add(New OleDbParameter("@V_No", CLng(txtVoucherNumber.Text)))
                    MyCommand.Transaction = tran
                    MyCommand.ExecuteNonQuery()
                    MyCommand = Nothing

                End If

                ' The header insert places FinYearCode, V_Type, the date literals and the Flag
                ' into the SQL text, and binds the rest. OleDb matches ? marks by position, so the
                ' parameters must stay in the order BookNo, VSrNo, V_No, Registration_No,
                ' UserCode, Narration. Flag is 'C' when the cancel label is visible and 'O'
                ' otherwise.
                If byteOperation = GC__ADDNEW Or byteOperation = GC__MODIFY Then 'New Operation
                    'Insert data into P_RefundVoucher
                    MyCommand = New OleDbCommand("Insert Into P_RefundVoucher (FinYearCode,BookNo,VSrNo,V_No,V_Type,V_Date,Registration_No,UserCode,LastDateOfUpdation,CreateTimeStamp,Flag,Narration) Values(" + CStr(G__CUR_FINYEARCODE) + ",?,?,?," + CStr(byteV_TYPE) + "," + MakeDateConstForUpdt(dtVoucherDate.Value, CommonLibrary.G__DATABASE_ENV) + ",?,?," + MakeDateTimeConstForUpdt(Now, CommonLibrary.G__DATABASE_ENV) + "," + MakeDateTimeConstForUpdt(CreateTimeStamp, CommonLibrary.G__DATABASE_ENV) + ",'" & IIf(lblCancelVoucher.Visible, "C", "O") & "',?)", MY_TCONN)
                    MyCommand.Parameters.Add(New OleDbParameter("@BookNo", CLng(txtBookNo.Text)))
                    MyCommand.Parameters.Add(New OleDbParameter("@VSrNo", CLng(txtVSrNo.Text)))
                    MyCommand.Parameters.Add(New OleDbParameter("@V_No", CLng(txtVoucherNumber.Text)))
                    MyCommand.Parameters.Add(New OleDbParameter("@Registration_No", CLng(txtRegistrationNumber.Text)))
                    MyCommand.Parameters.Add(New OleDbParameter("@UserCode", strUserCode))
                    MyCommand.Parameters.Add(New OleDbParameter("@Narration", Trim(txtNarration.Text)))
                    MyCommand.Transaction = tran
                    MyCommand.ExecuteNonQuery()
                    MyCommand = Nothing

                    'Insert data into P_RefundAgainstDetails
                    Dim Amt As Double
                    Dim RefundAmt As Double

                    Dim MyDateTime As Date = Now
                    Dim intCntr As Integer

                    ' One detail row is written for every grid row, including rows whose refund
                    ' was lowered to zero. Column 5 (receipt number), 0 (type) and 2 (date
                    ' literal) go into the SQL text as they stand; column 9 is written to
                    ' AmtBalance and column 10 to AmtRefunded, following the VALUES order.
                    For intCntr = 1 To Grid.Rows - 1
                        RefundAmt = DeformatNum(Trim(Grid.get_TextMatrix(intCntr, 9)))   
                        Amt = DeformatNum(Trim(Grid.get_TextMatrix(intCntr, 10)))        

                        MyCommand = New OleDbCommand("Insert Into P_RefundAgainstDetails(V_No,V_Type,Against_V_No,Against_V_Type,Against_V_Date,FH_Code,AmtBalance,AmtRefunded) Values(?," + CStr(byteV_TYPE) + "," + Trim(Grid.get_TextMatrix(intCntr, 5)) + "," + Trim(Grid.get_TextMatrix(intCntr, 0)) + "," + Trim(Grid.get_TextMatrix(intCntr, 2)) + ",?," + CStr(RefundAmt) + "," + CStr(Amt) + " )", MY_TCONN)
                        MyCommand.Parameters.Add(New OleDbParameter("@V_No", CLng(txtVoucherNumber.Text)))
                        MyCommand.Parameters.Add(New OleDbParameter("@FH_Code", Trim(Grid.get_TextMatrix(intCntr, 1))))
                        MyCommand.Transaction = tran
                        MyCommand.ExecuteNonQuery()
                        MyCommand = Nothing

                    Next
                End If
                ' After the commit the connection is closed. A new voucher is then printed
                ' straight away, before the form is replaced.
                tran.Commit()
                committed = True
                MY_TCONN.Close()
                If byteOperation = GC__ADDNEW Then PrintVoucher()

            Catch Ex As Exception
                MsgBox(Ex.Message)
                If Not committed Then
                    MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                    tran.Rollback()
                End If
                MY_TCONN.Close()
            End Try

            ' Whether the save succeeded or not, this form closes and a fresh new-voucher form
            ' takes its place.
            Me.Close()
            ShowRefundVoucher(GC__ADDNEW, 0)
        ElseIf byteOperation = GC__DELETE Then
            byteOperation = GC__MODIFY
        End If

        ' Close on an already closed OleDbConnection does nothing, so this covers the paths that
        ' skipped the earlier closes.
        MY_TCONN.Close()

    End Sub

    ''' <summary>
    ''' MoveUp and MoveDown keep the current row between 1 and Rows - 1, so navigation never lands
    ''' on header row 0.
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
    ''' Lays TxtTemp exactly over the current cell. The grid gives cell metrics in twips, and
    ''' dividing by 15 turns them into pixels at 96 DPI; for example, a CellTop of 450 places the
    ''' box 30 pixels below the grid's top.
    ''' </summary>
    Private Sub SetText()
        TxtTemp.Top = (Grid.Top + (Grid.CellTop / 15))
        TxtTemp.Left = (Grid.Left + (Grid.CellLeft / 15))
        TxtTemp.Width = (Grid.CellWidth / 15)
        TxtTemp.Height = (Grid.CellHeight / 15)
        TxtTemp.BringToFront()
    End Sub

    ''' <summary>
    ''' Only the refund column (10) can be typed into; every other column is read-only. Columns 9
    ''' and 10 are right-aligned. Loading the cell text into TxtTemp makes TextChanged write the
    ''' same text straight back.
    ''' </summary>
    Private Sub Grid_EnterCell(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Grid.EnterCell
        If Grid.Col < 10 Then TxtTemp.ReadOnly = True Else TxtTemp.ReadOnly = False
        SetText()
        If Grid.Col < 9 Then
            TxtTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Else
            TxtTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        End If
        TxtTemp.Text = Grid.get_TextMatrix(Grid.Row, Grid.Col)
    End Sub

    ''' <summary>
    ''' The refund cell is reformatted to two decimals whenever the cursor leaves it.
    ''' </summary>
    Private Sub Grid_LeaveCell(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Grid.LeaveCell
        If Grid.Col = 10 Then
            Grid.set_TextMatrix(Grid.Row, Grid.Col, FormatNum(DeformatNum(Trim(Grid.get_TextMatrix(Grid.Row, 10))), 2))
        End If
    End Sub

    ''' <summary>
    ''' The only route from TxtTemp to the grid: each edit is copied into the cell at Grid.Row and
    ''' Grid.Col and the total is recomputed, unless WantChange is set.
    ''' </summary>
    Private Sub TxtTemp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTemp.TextChanged
        If Not WantChange Then
            Grid.set_TextMatrix(Grid.Row, Grid.Col, TxtTemp.Text)
            SetTotalAmount()
        End If
    End Sub

    ''' <summary>
    ''' Escape is left untouched. In the refund column, outside display mode, keys are filtered by
    ''' GetDigit in SignedFloat mode; other columns are read-only anyway.
    ''' </summary>
    Private Sub TxtTemp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTemp.KeyPress
        Dim iKeyAscii As Short
        iKeyAscii = Asc(e.KeyChar)
        If iKeyAscii = Keys.Escape Then
            Exit Sub
        End If
        If Grid.Col = 10 And Not byteOperation = GC__DISPLAY Then
            GetDigit(Me.TxtTemp.Text, iKeyAscii, Mode.SignedFloat)
        End If
        e.KeyChar = Chr(iKeyAscii)
        If iKeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter moves down one row and saves once the cursor is on the last row. With three rows,
    ''' Enter on row 2 moves to row 3 and saves at once, and with a single row Enter saves
    ''' immediately. Up and Down only move.
    ''' </summary>
    Private Sub TxtTemp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTemp.KeyDown
        Dim iKeyCode As Short, Shift As Short
        iKeyCode = e.KeyCode
        Shift = e.KeyData \ &H10000
        If iKeyCode = Keys.Enter Then
            MoveDown()
            If Grid.Row = Grid.Rows - 1 Then SaveData()
        ElseIf iKeyCode = Keys.Up Then
            MoveUp()
        ElseIf iKeyCode = Keys.Down Then
            MoveDown()
        End If
    End Sub

    ''' <summary>
    ''' The print button is hidden for new vouchers. Its visibility also decides, in PrintVoucher
    ''' and the print layouts, whether printing counts as a duplicate.
    ''' </summary>
    Private Sub txtOperation_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOperation.TextChanged
        If Trim(UCase(Me.txtOperation.Text)) = "NEW" Then
            Me.cmdPrint.Visible = False
        Else
            Me.cmdPrint.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' PD raises this once per page; prnMod, set at load, picks the layout.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        If prnMod = 1 Then
            PD_prnMod1(sender, e)
        ElseIf prnMod = 2 Then
            PD_prnMod2(sender, e)
        End If
    End Sub


    ''' <summary>
    ''' Single-copy layout that can span pages. The report header branch sets the font, margins and
    ''' counters and draws the title, book and serial, student details and "Refund Against". Rows
    ''' are then drawn from intRow onwards, and when the next line would cross the bottom margin the
    ''' method asks for another page and returns, resuming at intRow next time. After the last row
    ''' the footer is drawn and the flags are reset for the next print.
    ''' </summary>
    Private Sub PD_prnMod1(ByRef sender As System.Object, ByRef e As System.Drawing.Printing.PrintPageEventArgs)

        If IsReportHeader = True Then
            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)

            ' HeightOfNextLine is measured once with the 15-pixel font and later used to test
            ' whether another row still fits.
            HeightOfNextLine = MyFont.GetHeight(e.Graphics)
            LeftMarg = e.MarginBounds.Left
            YCo_ordinate = e.MarginBounds.Top
            LinePerPage = 20
            LineNo = 0
            Page = 1
            intRow = 1

            'Print Heading Info
            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Verdana", 20, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("REFUND (PAYMENT) VOUCHER", MyFont, Brushes.Black, LeftMarg + 200, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)

            e.Graphics.DrawString("============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            ' "[Duplicate]" is added when the print button is visible, meaning an existing
            ' voucher, unless the "PRNDuplVchr" setting is exactly "Yes".
            e.Graphics.DrawString("Book No. : " + Trim(txtBookNo.Text) + "  Sr.No. : " + txtVSrNo.Text & IIf(cmdPrint.Visible = True And Not Trim(GetEnvironment("PRNDuplVchr", "**")) = "Yes", "    [Duplicate]", " "), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Date : " + dtVoucherDate.Text, MyFont, Brushes.Black, LeftMarg + 590, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Registration Number : " + txtRegistrationNumber.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Student's Name : " + txtStudentName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Father's Name : " + txtFatherName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Course : " + txtCourse.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Refund Against  :-", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            IsReportHeader = False
        End If

        'Print Page Heading Information
        If IsPageHeader = True Then

            Page = Page + 1
            LineNo = 0

            e.Graphics.DrawString("Voucher No.  Receipt Type               Dated            Particular               Balance Amt. Refund Amt.", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            IsPageHeader = False
        End If

        ' Columns 5 to 8 start at fixed offsets from the left margin; the balance and refund are
        ' right-aligned inside 100-unit-wide boxes through RightAline.
        While intRow < Grid.Rows
            e.Graphics.DrawString(Trim(Grid.get_TextMatrix(intRow, 5)), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString(Trim(Grid.get_TextMatrix(intRow, 6)), MyFont, Brushes.Black, LeftMarg + 100, YCo_ordinate)
            e.Graphics.DrawString(Trim(Grid.get_TextMatrix(intRow, 7)), MyFont, Brushes.Black, LeftMarg + 280, YCo_ordinate)
            e.Graphics.DrawString(Trim(Grid.get_TextMatrix(intRow, 8)), MyFont, Brushes.Black, LeftMarg + 390, YCo_ordinate)

            e.Graphics.DrawString(Trim(Grid.get_TextMatrix(intRow, 9)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 550, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
            e.Graphics.DrawString(Trim(Grid.get_TextMatrix(intRow, 10)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 650, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)

            intRow = intRow + 1

            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            ' For example, with the bottom margin at 1000, a line height of 18 and YCo_ordinate at
            ' 985, the next row would end at 1003, so a new page is requested and drawing
            ' continues at the top margin.
            If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                YCo_ordinate = e.MarginBounds.Top
                e.HasMorePages = True
                Exit Sub
            End If
        End While

        IsPageFooter = True
        IsReportFooter = True
        If IsReportFooter = True Then

            e.Graphics.DrawString("============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            ' Each font change disposes the previous MyFont before replacing it; the bold font is
            ' used only for the net amount line.
            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Rupee Foradian", 15, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Net Amount : ` " + Trim(txtAmount.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg + 515, YCo_ordinate, 235, MyFont.GetHeight(e.Graphics)), RightAline)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Net Amount (In Words) : " + txtAmtInWords.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("User's Name : " + txtUser.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString(Trim(G__COMPANYNAME), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            ' The address line does not advance YCo_ordinate, so "Authorised Signatory" is drawn
            ' on the same line, 500 units to the right.
            e.Graphics.DrawString(Trim(G__COMPANYADDRESSLINE1) + ", " + Trim(G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)


            e.Graphics.DrawString("Authorised Signatory", MyFont, Brushes.Black, LeftMarg + 500, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

        End If

        'Reset Section specific header & footer   
        IsReportHeader = True
        IsPageHeader = True
        IsReportFooter = True

        e.Graphics.DrawString(".", MyFont, Brushes.Black, e.MarginBounds.Right, e.PageBounds.Bottom - 20)
        'End Of Copy
        e.HasMorePages = False

    End Sub

    ''' <summary>
    ''' Two copies on a single sheet and a single page. Section 1 draws the upper copy from the top
    ''' margin over a background picture; Section 2 draws the same content again starting half the
    ''' paper height lower. Both sections run in the same call, and the method ends with Section and
    ''' the flags reset.
    ''' </summary>
    Private Sub PD_prnMod2(ByRef sender As System.Object, ByRef e As System.Drawing.Printing.PrintPageEventArgs)

        If Section = 1 Then
            'Handling of the Report Header Information 
            If IsReportHeader = True Then
                If MyFont IsNot Nothing Then MyFont.Dispose()
                MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)

                HeightOfNextLine = MyFont.GetHeight(e.Graphics)
                LeftMarg = e.MarginBounds.Left
                YCo_ordinate = e.MarginBounds.Top
                LinePerPage = 20
                LineNo = 0
                Page = 1
                intRow = 1

                'Print picture 
                Dim MyConnection As Object
                MyConnection = New OleDbConnection
                MyConnection.ConnectionString = ConString
                MyConnection.Open()
                Dim MyCmd As OleDbCommand
                Dim MyReader As OleDbDataReader
                Try
                    ' The background is the picture stored under 'Bk_RefundVoucher', drawn at the
                    ' page origin before any text. Any error only shows a message and the copy is
                    ' printed without it; Using disposes the image after drawing.
                    MyCmd = New OleDbCommand("Select Picture From P_UsedPicture Where PictureID='Bk_RefundVoucher'", MyConnection)
                    MyReader = MyCmd.ExecuteReader()
                    If MyReader.Read Then
                        Using BkImage As Image = CommonLibrary.GetImageFromRawdata(MyReader("Picture"))
                            e.Graphics.DrawImage(BkImage, 0, 0)
                        End Using
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                MyCmd = Nothing
                MyReader = Nothing
                MyConnection.Close()

                'Print Heading Info
                If MyFont IsNot Nothing Then MyFont.Dispose()
                MyFont = New Font("Verdana", 20, FontStyle.Regular, GraphicsUnit.Pixel)
                e.Graphics.DrawString("REFUND (PAYMENT) VOUCHER", MyFont, Brushes.Black, LeftMarg + 200, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                If MyFont IsNot Nothing Then MyFont.Dispose()
                MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)

                e.Graphics.DrawString("============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Book No. : " + Trim(txtBookNo.Text) + "  Sr.No. : " + txtVSrNo.Text & IIf(cmdPrint.Visible = True And Not Trim(GetEnvironment("PRNDuplVchr", "**")) = "Yes", "    [Duplicate]", " "), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Date : " + dtVoucherDate.Text, MyFont, Brushes.Black, LeftMarg + 590, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Registration Number : " + txtRegistrationNumber.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Student's Name : " + txtStudentName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Father's Name : " + txtFatherName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Course : " + txtCourse.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Refund Against  :-", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                IsReportHeader = False
            End If

            'Print Page Heading Information
            If IsPageHeader = True Then

                Page = Page + 1
                LineNo = 0

                e.Graphics.DrawString("Voucher No.  Receipt Type               Dated            Particular               Balance Amt. Refund Amt.", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                IsPageHeader = False
            End If

            While intRow < Grid.Rows
                e.Graphics.DrawString(Trim(Grid.get_TextMatrix(intRow, 5)), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString(Trim(Grid.get_TextMatrix(intRow, 6)), MyFont, Brushes.Black, LeftMarg + 100, YCo_ordinate)
                e.Graphics.DrawString(Trim(Grid.get_TextMatrix(intRow, 7)), MyFont, Brushes.Black, LeftMarg + 280, YCo_ordinate)
                e.Graphics.DrawString(Trim(Grid.get_TextMatrix(intRow, 8)), MyFont, Brushes.Black, LeftMarg + 390, YCo_ordinate)

                e.Graphics.DrawString(Trim(Grid.get_TextMatrix(intRow, 9)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 550, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                e.Graphics.DrawString(Trim(Grid.get_TextMatrix(intRow, 10)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 650, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)

                intRow = intRow + 1

                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                ' The upper copy stops drawing rows once the next one would cross the bottom
                ' margin.
                If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                    Exit While
                End If
            End While

            IsPageFooter = True
            IsReportFooter = True
            If IsReportFooter = True Then

                e.Graphics.DrawString("============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                If MyFont IsNot Nothing Then MyFont.Dispose()
                MyFont = New Font("Rupee Foradian", 15, FontStyle.Bold, GraphicsUnit.Pixel)
                e.Graphics.DrawString("Net Amount : ` " + Trim(txtAmount.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg + 515, YCo_ordinate, 235, MyFont.GetHeight(e.Graphics)), RightAline)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                If MyFont IsNot Nothing Then MyFont.Dispose()
                MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
                e.Graphics.DrawString("Net Amount (In Words) : " + txtAmtInWords.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("User's Name : " + txtUser.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString(Trim(G__COMPANYNAME), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString(Trim(G__COMPANYADDRESSLINE1) + ", " + Trim(G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)

                e.Graphics.DrawString("Authorised Signatory", MyFont, Brushes.Black, LeftMarg + 500, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            End If

            ' Moving to Section 2 with the flags reset makes the block below draw the second copy
            ' in this same call.
            Section = 2
            'Reset Section specific header & footer   
            IsReportHeader = True
            IsPageHeader = True
            IsReportFooter = True
        End If

        If Section = 2 Then
            'Handling of the Report Header Information 
            If IsReportHeader = True Then
                If MyFont IsNot Nothing Then MyFont.Dispose()
                MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)

                HeightOfNextLine = MyFont.GetHeight(e.Graphics)
                LeftMarg = e.MarginBounds.Left
                ' The second copy starts half the paper height below the top margin. The paper
                ' height is in hundredths of an inch, so a height of 1100 places it 550 units
                ' lower.
                YCo_ordinate = e.MarginBounds.Top + e.PageSettings.PaperSize.Height / 2
                LinePerPage = 20
                LineNo = 0
                Page = 1
                intRow = 1

                'Print Heading Info
                If MyFont IsNot Nothing Then MyFont.Dispose()
                MyFont = New Font("Verdana", 20, FontStyle.Regular, GraphicsUnit.Pixel)
                e.Graphics.DrawString("REFUND (PAYMENT) VOUCHER", MyFont, Brushes.Black, LeftMarg + 200, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                If MyFont IsNot Nothing Then MyFont.Dispose()
                MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)

                e.Graphics.DrawString("============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Book No. : " + Trim(txtBookNo.Text) + "  Sr.No. : " + txtVSrNo.Text & IIf(cmdPrint.Visible = True And Not Trim(GetEnvironment("PRNDuplVchr", "**")) = "Yes", "    [Duplicate]", " "), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Date : " + dtVoucherDate.Text, MyFont, Brushes.Black, LeftMarg + 590, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Registration Number : " + txtRegistrationNumber.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Student's Name : " + txtStudentName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Father's Name : " + txtFatherName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Course : " + txtCourse.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Refund Against  :-", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                IsReportHeader = False
            End If

            'Print Page Heading Information
            If IsPageHeader = True Then

                Page = Page + 1
                LineNo = 0

                e.Graphics.DrawString("Voucher No.  Receipt Type               Dated            Particular               Balance Amt. Refund Amt.", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                IsPageHeader = False
            End If

            ' Unlike the upper copy, the lower copy's row loop has no bottom-margin check.
            While intRow < Grid.Rows
                e.Graphics.DrawString(Trim(Grid.get_TextMatrix(intRow, 5)), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString(Trim(Grid.get_TextMatrix(intRow, 6)), MyFont, Brushes.Black, LeftMarg + 100, YCo_ordinate)
                e.Graphics.DrawString(Trim(Grid.get_TextMatrix(intRow, 7)), MyFont, Brushes.Black, LeftMarg + 280, YCo_ordinate)
                e.Graphics.DrawString(Trim(Grid.get_TextMatrix(intRow, 8)), MyFont, Brushes.Black, LeftMarg + 390, YCo_ordinate)

                e.Graphics.DrawString(Trim(Grid.get_TextMatrix(intRow, 9)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 550, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)
                e.Graphics.DrawString(Trim(Grid.get_TextMatrix(intRow, 10)), MyFont, Brushes.Black, New RectangleF(LeftMarg + 650, YCo_ordinate, 100, MyFont.GetHeight(e.Graphics)), RightAline)

                intRow = intRow + 1

                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            End While

            IsPageFooter = True
            IsReportFooter = True
            If IsReportFooter = True Then

                e.Graphics.DrawString("============================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                If MyFont IsNot Nothing Then MyFont.Dispose()
                MyFont = New Font("Rupee Foradian", 15, FontStyle.Bold, GraphicsUnit.Pixel)
                e.Graphics.DrawString("Net Amount : ` " + Trim(txtAmount.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg + 515, YCo_ordinate, 235, MyFont.GetHeight(e.Graphics)), RightAline)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                If MyFont IsNot Nothing Then MyFont.Dispose()
                MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
                e.Graphics.DrawString("Net Amount (In Words) : " + txtAmtInWords.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("User's Name : " + txtUser.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString(Trim(G__COMPANYNAME), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString(Trim(G__COMPANYADDRESSLINE1) + ", " + Trim(G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)

                e.Graphics.DrawString("Authorised Signatory", MyFont, Brushes.Black, LeftMarg + 500, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            End If

            Section = 3
        End If

        ' Leaving Section at 1 with the flags reset lets a later PrintPage call, for example
        ' printing from the preview window, draw both copies again.
        Section = 1
        IsReportHeader = True
        IsPageHeader = True
        IsReportFooter = True

    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        PrintVoucher()
    End Sub

    ''' <summary>
    ''' Prints the current voucher after a print-options dialog. With the print button hidden (a new
    ''' voucher printed right after saving) the print permission is needed; with it visible (an
    ''' existing voucher) the duplicate-print permission is needed.
    ''' </summary>
    Private Sub PrintVoucher()
        Dim MyPrintDialogBox As Object = New frmPrintDialog
        Dim intPrintAction As Short


        If Perm.Print <> "Y" And Me.cmdPrint.Visible = False Then
            MsgBox("You are not authorised to print voucher.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Perm.PrintDuplicate <> "Y" And Me.cmdPrint.Visible = True Then
            MsgBox("You are not authorised to print duplicate voucher.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The dialog's strSource follows the layout: "RefundVoucher" for one copy,
        ' "RefundVoucher2" for two.
        If prnMod = 1 Then
            MyPrintDialogBox.strSource = "RefundVoucher"
        Else
            MyPrintDialogBox.strSource = "RefundVoucher2"
        End If
        Section = 1
        MyPrintDialogBox.ShowDialog()

        intPrintAction = MyPrintDialogBox.strButtonPressed

        ' Only direct printing or preview goes on; any other button leaves without printing.
        If intPrintAction = GC__DIRECTONPRINTER Or intPrintAction = GC__PREVIEW Then
            ' The flags are set before PD runs so the first PrintPage call draws the report
            ' header.
            IsReportHeader = True
            IsPageHeader = True
            IsReportFooter = False
            IsPageFooter = False
            ' The amount columns and the net amount are drawn right-aligned through RightAline.
            RightAline.Alignment = StringAlignment.Far
            If prnMod = 1 Then 'Full Page 8.5"X11"
                ' Margins and paper length come from the PR_RV_PG_* settings, with separate "2"
                ' settings for the two-copy layout; the settings text is converted to numbers when
                ' assigned. The width is fixed at 850 hundredths of an inch.
                PD.DefaultPageSettings.Margins.Left = GetEnvironment("PR_RV_PG_LM", "**")
                PD.DefaultPageSettings.Margins.Top = GetEnvironment("PR_RV_PG_TM", "**")
                PD.DefaultPageSettings.PaperSize = New PaperSize("HalfPage", 850, GetEnvironment("PR_RV_PG_PL", "**"))
            ElseIf prnMod = 2 Then  '2-COPY Print on A4 Size
                PD.DefaultPageSettings.Margins.Left = GetEnvironment("PR_RV_PG_LM2", "**")
                PD.DefaultPageSettings.Margins.Top = GetEnvironment("PR_RV_PG_TM2", "**")
                PD.DefaultPageSettings.PaperSize = New PaperSize("HalfPage", 850, GetEnvironment("PR_RV_PG_PL2", "**"))
            End If
            ' Preview shows the document in PP's dialog; otherwise it is sent straight to the
            ' printer.
            PP.Document = PD
            If intPrintAction = GC__PREVIEW Then
                PP.ShowDialog()
            Else
                PP.Document.Print()
            End If
        End If

        MyPrintDialogBox = Nothing
    End Sub
    ''' <summary>
    ''' The Save button goes through the same SaveData path as Ctrl+S and Enter on the last grid
    ''' row.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub
End Class
