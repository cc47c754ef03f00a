' Runs a receipt voucher entry form for one fixed voucher type. On load it fills the lookup lists
' and grids, then either numbers a new voucher or loads an existing one through ShowVoucher.
' Keyboard handlers map Ctrl+S, Ctrl+C, Ctrl+D, Ctrl+F, PageUp and PageDown to save, cancel,
' delete, find and navigation. The form fields byteOperation, byteV_TYPE and lngNewVNo, and the
' receipt number in txtReceiptNumber, are shared state: ShowVoucher switches byteOperation to
' modify or display, and navigation starts from the receipt number on screen. Each method that
' queries the database opens its own connection from ConString and closes it before returning.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb

Partial Public Class frmReceiptVoucher
    Inherits System.Windows.Forms.Form

    Private Sub frmReceiptVoucher_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim Conn As New OleDb.OleDbConnection
        Conn.ConnectionString = ConString

        Conn.Open()
        Me.MdiParent = MDIParent1

        ' Every query on P_ReceiptVoucher and P_ReceiptVoucherDetails in this file filters on this
        ' type, so it must be set before any of them runs.
        byteV_TYPE = 112

        ' Only a cookie value of exactly "Ledger" after trimming selects print mode 2; an empty or
        ' any other value falls back to mode 1.
        If Microsoft.VisualBasic.Trim(GetCoockie("VoucherPrintOn")) = "Ledger" Then
            prnMod = 2
        Else
            prnMod = 1
        End If

        ' Distinct and Order By give the bank and in-favour-of combos an alphabetical list without
        ' repeats.
        cmd = New OleDbCommand("Select Distinct BankName From P_ChequeDDInfo Order By BankName", Conn)
        dr = cmd.ExecuteReader
        Do While dr.Read
            cmbBankName.Items.Add(dr.GetString(0))
        Loop
        cmd = Nothing
        dr = Nothing

        cmd = New OleDbCommand("Select Distinct InFavorOf From P_ChequeDDInfo Order By InFavorOf", Conn)
        dr = cmd.ExecuteReader
        Do While dr.Read
            cmbFavorof.Items.Add(dr.GetString(0))
        Loop
        cmd = Nothing
        dr = Nothing

        dtVoucherDate.Text = G__CUR_DATE
        ' Under the "SameAsCurDate" policy the date stays fixed at the current date because the
        ' picker is disabled.
        If Microsoft.VisualBasic.Trim(G__VOUCHER_DATE_POLICY) = "SameAsCurDate" Then
            dtVoucherDate.Enabled = False
        End If
        strUserCode = G__CURRENT_UID
        strUserName = G__CURRENT_UNAME
        txtUser.Text = VB.Trim(strUserName) & " (" & VB.Trim(strUserCode) & ")"
        lblSession.Text = G__CUR_SESSIONDESC
        byteSessionCode = G__CUR_SESSIONCODE

        ' FormatString defines seven columns, and columns 0 to 4 are hidden at zero width, so only
        ' Receipt Head (5) and Amount (6) show. Hidden column 0 carries RC_Code, as ShowVoucher
        ' fills it. Two rows give the header plus one empty entry row, and the cursor ends on the
        ' head column of that row.
        Grid.Clear()
        Grid.FormatString = "|||||<Receipt Head|>Amount"
        Grid.Rows = 2
        Grid.set_ColWidth(0, 0)
        Grid.set_ColWidth(1, 0)
        Grid.set_ColWidth(2, 0)
        Grid.set_ColWidth(3, 0)
        Grid.set_ColWidth(4, 0)
        Grid.set_ColWidth(5, 5000)
        Grid.set_ColWidth(6, 2000)
        Grid.Row = 1
        Grid.Col = 6
        Grid.Col = 5
        TxtTemp.Text = ""

        ' byteOperation and lngVoucherNumber must be set before the form loads. When ShowVoucher
        ' finds the voucher it resets byteOperation to MODIFY or DISPLAY, so the text set here can
        ' be overwritten.
        If byteOperation = GC__ADDNEW Then
            txtOperation.Text = "NEW"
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

        ' Course codes are added after ShowVoucher has already placed a course code in the combo's
        ' text, so a loaded voucher's course is not cleared by this fill.
        cmd = New OleDbCommand("Select CourseCode From P_Course Where Active='Y' Order By CourseCode", Conn)
        dr = cmd.ExecuteReader
        Do While dr.Read
            cmbCourseCode.Items.Add(VB.Trim(dr.GetString(0)))
        Loop
        cmd = Nothing

        If byteOperation = GC__ADDNEW Then
            ' The new receipt number is the highest V_No of this type plus one, across all years
            ' and books. On an empty table ExecuteScalar returns DBNull, whose ToString is "", so
            ' numbering starts at 1. For example, a maximum of 57 gives 58.
            cmd = New OleDbCommand("Select Max(V_No) From P_ReceiptVoucher Where V_Type=" & byteV_TYPE & " ", Conn)
            If cmd.ExecuteScalar.ToString = "" Then
                lngNewVNo = 0
            Else
                lngNewVNo = cmd.ExecuteScalar
            End If
            lngNewVNo = lngNewVNo + 1

            txtReceiptNumber.Text = lngNewVNo
            cmd = Nothing

            ' A new voucher starts in book 1, with the next serial for that book in the current
            ' financial year.
            txtBookNo.Text = 1
            txtVSrNo.Text = NewVSrNo(txtBookNo.Text)

            txtRegNumber.Text = Microsoft.VisualBasic.Trim(G_LASTREGNO)
        End If


        ' GridFind is the hidden receipt-head picker. Column 0 holds RC_Code, column 1 the head's
        ' default amount and column 5 the visible description. Each head is written into the last
        ' row and the grid then grows by one, so the final decrement drops the spare blank row.
        ' With 3 heads, Rows goes 2 to 5 and ends at 4 (header plus 3). With none it ends at 1,
        ' header only.
        GridFind.Clear()
        GridFind.FormatString = "RCCode|Amount||||<Receipt Head"
        GridFind.Rows = 2
        GridFind.set_ColWidth(0, 0)
        GridFind.set_ColWidth(1, 0)
        GridFind.set_ColWidth(2, 0)
        GridFind.set_ColWidth(3, 0)
        GridFind.set_ColWidth(4, 0)
        GridFind.set_ColWidth(5, 3500)
        cmd = New OleDbCommand("Select RC_Code,RC_Desc,Amount From P_ReceiptHead Where Active='Y' Order By RC_Desc", Conn)
        dr = cmd.ExecuteReader
        Do While dr.Read
            GridFind.set_TextMatrix(GridFind.Rows - 1, 0, Microsoft.VisualBasic.Trim(dr.GetString(0)))
            GridFind.set_TextMatrix(GridFind.Rows - 1, 1, Microsoft.VisualBasic.Trim(dr.GetDouble(2)))
            GridFind.set_TextMatrix(GridFind.Rows - 1, 5, Microsoft.VisualBasic.Trim(dr.GetString(1)))
            GridFind.Rows = GridFind.Rows + 1
        Loop
        GridFind.Rows = GridFind.Rows - 1
        GridFind.Visible = False
        cmd = Nothing
        dr = Nothing

        txtRegNumber.Focus()

        Conn.Close()
    End Sub

    Private Sub frmReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim intKC As Short

        intKC = Asc(e.KeyChar)

        ' Escape closes the form. Enter acts as Tab except in TxtTemp, GridFind and txtGrandTot,
        ' where Enter is left to the control itself.
        If intKC = Keys.Escape Then
            ExitPoint()
        ElseIf intKC = Keys.Enter And Not Me.ActiveControl.Name = TxtTemp.Name And Not Me.ActiveControl.Name = GridFind.Name And Not Me.ActiveControl.Name = txtGrandTot.Name Then
            SendKeys.Send("{TAB}")
        End If

        e.KeyChar = Chr(intKC)
        If intKC = 0 Then e.Handled = True
    End Sub

    Private Sub frmReceiptVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim intKC As Short
        Dim intMod As Short
        intKC = e.KeyCode
        ' Integer division by 65536 shifts the modifier bits down: Shift gives 1, Ctrl 2 and Alt
        ' 4. So 2 matches Ctrl alone; Ctrl+Shift gives 3 and triggers none of the shortcuts below.
        intMod = e.KeyData \ &H10000 'to devide the value of keycode by 65536

        If intKC = Keys.S And intMod = 2 And Not byteOperation = GC__DISPLAY Then
            e.SuppressKeyPress = True
            SaveData()
        ElseIf intKC = Keys.C And intMod = 2 And byteOperation = GC__MODIFY Then
            CancelVoucher()
        ElseIf intKC = Keys.D And intMod = 2 And Not byteOperation = GC__ADDNEW And Not byteOperation = GC__DISPLAY Then
            byteOperation = GC__DELETE
            txtOperation.Text = "DELETE"
            e.SuppressKeyPress = True
            SaveData()
            If Not Me.IsDisposed Then byteOperation = GC__MODIFY : txtOperation.Text = "MODIFY"
        ElseIf intKC = Keys.F And intMod = 2 And byteOperation = GC__ADDNEW And Me.ActiveControl.Name = txtRegNumber.Name Then
            ShowFindAndSetRegistrationNo(txtRegNumber)
        ElseIf intKC = Keys.PageUp Then
            Dim lngPreVno As Long
            e.SuppressKeyPress = True
            lngPreVno = PreVoucherNumber()
            If lngPreVno > 0 Then
                ShowVoucher(lngPreVno)
            Else
                Me.Close()
                ShowReceiptVoucher(GC__ADDNEW, 0)
            End If
        ElseIf intKC = Keys.PageDown Then
            Dim lngNxtVno As Long
            e.SuppressKeyPress = True
            lngNxtVno = NextVoucherNumber()
            If lngNxtVno > 0 Then
                ShowVoucher(lngNxtVno)
            Else
                Me.Close()
                ShowReceiptVoucher(GC__ADDNEW, 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the highest VSrNo plus one for the current financial year, this voucher type and the
    ''' given book, or 1 when the book has none. It also overwrites the shared lngNewVNo field. The
    ''' Byte parameter means a book number outside 0 to 255 fails conversion at the call.
    ''' </summary>
    Private Function NewVSrNo(ByVal BookNo As Byte) As Long
        NewVSrNo = 0
        Dim cmd As OleDbCommand
        Dim Conn As New OleDb.OleDbConnection
        Conn.ConnectionString = ConString
        Conn.Open()

        cmd = New OleDbCommand("Select Max(VSrNo) From P_ReceiptVoucher Where FinYearCode=" & G__CUR_FINYEARCODE & " And V_Type=" & byteV_TYPE & " And BookNo=" & BookNo & "", Conn)
        If cmd.ExecuteScalar.ToString = "" Then
            lngNewVNo = 0
        Else
            lngNewVNo = cmd.ExecuteScalar
        End If
        lngNewVNo = lngNewVNo + 1
        NewVSrNo = lngNewVNo

        cmd = Nothing

        Conn.Close()
    End Function

    ''' <summary>
    ''' Finds the smallest voucher number above the one on screen, or 0 when there is none. Type "A"
    ''' users see all vouchers; others see only their own. OleDb binds ? placeholders by position,
    ''' so UserCode must be added before V_No. The receipt box must hold a number, or CLng throws.
    ''' </summary>
    Private Function NextVoucherNumber() As Long
        Dim cmd As OleDbCommand
        Dim Conn As New OleDb.OleDbConnection
        Dim lngTmp As Long
        Conn.ConnectionString = ConString
        Conn.Open()

        If Microsoft.VisualBasic.Trim(G__CURRENT_UTYPE) = "A" Then
            cmd = New OleDbCommand("Select Min(V_No) From P_ReceiptVoucher Where V_Type=" & byteV_TYPE & " And V_No>? ", Conn)
            cmd.Parameters.Add(New OleDbParameter("@V_No", CLng(txtReceiptNumber.Text)))
        Else
            cmd = New OleDbCommand("Select Min(V_No) From P_ReceiptVoucher Where V_Type=" & byteV_TYPE & " And UserCode=? And V_No>? ", Conn)
            cmd.Parameters.Add(New OleDbParameter("@UserCode", G__CURRENT_UID))
            cmd.Parameters.Add(New OleDbParameter("@V_No", CLng(txtReceiptNumber.Text)))
        End If

        If cmd.ExecuteScalar.ToString = "" Then
            lngTmp = 0
        Else
            lngTmp = cmd.ExecuteScalar
        End If
        cmd = Nothing

        NextVoucherNumber = lngTmp

        Conn.Close()
    End Function

    ''' <summary>
    ''' Mirror of NextVoucherNumber: it returns the largest voucher number below the one on screen
    ''' under the same user filter, or 0 when none exists.
    ''' </summary>
    Private Function PreVoucherNumber() As Long
        Dim cmd As OleDbCommand
        Dim Conn As New OleDb.OleDbConnection
        Dim lngTmp As Long

        Conn.ConnectionString = ConString
        Conn.Open()

        If Microsoft.VisualBasic.Trim(G__CURRENT_UTYPE) = "A" Then
            cmd = New OleDbCommand("Select Max(V_No) From P_ReceiptVoucher Where V_Type=" & byteV_TYPE & " And V_No<? ", Conn)
            cmd.Parameters.Add(New OleDbParameter("@V_No", CLng(txtReceiptNumber.Text)))
        Else
            cmd = New OleDbCommand("Select Max(V_No) From P_ReceiptVoucher Where V_Type=" & byteV_TYPE & " And UserCode=? And V_No<? ", Conn)
            cmd.Parameters.Add(New OleDbParameter("@UserCode", G__CURRENT_UID))
            cmd.Parameters.Add(New OleDbParameter("@V_No", CLng(txtReceiptNumber.Text)))
        End If

        If cmd.ExecuteScalar.ToString = "" Then
            lngTmp = 0
        Else
            lngTmp = cmd.ExecuteScalar
        End If
        cmd = Nothing

        PreVoucherNumber = lngTmp

        Conn.Close()
    End Function

    Private Sub txtVSrNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVSrNo.KeyPress
        Dim intKC As Short
        intKC = Asc(e.KeyChar)
        ' GetDigit filters the key against the box's text. A key code left at zero is swallowed by
        ' marking the event handled; the same pattern guards the book, registration and receipt
        ' number boxes.
        Call GetDigit(txtVSrNo.Text, intKC, Mode.Unsignedint)
        e.KeyChar = Chr(intKC)
        If intKC = 0 Then e.Handled = True
    End Sub

    Private Sub txtBookNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBookNo.KeyPress
        Dim intKC As Short
        intKC = Asc(e.KeyChar)
        Call GetDigit(txtBookNo.Text, intKC, Mode.Unsignedint)
        e.KeyChar = Chr(intKC)
        If intKC = 0 Then e.Handled = True
    End Sub

    Private Sub txtBookNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBookNo.LostFocus
        ' The existence check runs first, because loading a found voucher switches byteOperation
        ' to MODIFY. That keeps the new-serial assignment after it from overwriting the loaded
        ' serial.
        CheckExistanceOfVoucher()
        If byteOperation = GC__ADDNEW AndAlso Not Microsoft.VisualBasic.Trim(txtBookNo.Text) = "" Then txtVSrNo.Text = NewVSrNo(txtBookNo.Text)
    End Sub

    Private Sub txtVSrNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVSrNo.LostFocus
        CheckExistanceOfVoucher()
    End Sub

    ''' <summary>
    ''' Needs both a book and a serial. If GetReceiptVnoBySrNo returns a nonzero voucher number for
    ''' this year and type, that voucher replaces the form contents.
    ''' </summary>
    Private Sub CheckExistanceOfVoucher()
        Dim lngTmpVno As Long

        If Not Microsoft.VisualBasic.Trim(txtBookNo.Text) = "" And Not Microsoft.VisualBasic.Trim(txtVSrNo.Text) = "" Then
            lngTmpVno = GetReceiptVnoBySrNo(G__CUR_FINYEARCODE, byteV_TYPE, txtBookNo.Text, txtVSrNo.Text)
            If Not lngTmpVno = 0 Then
                txtReceiptNumber.Text = lngTmpVno
                ShowVoucher(lngTmpVno)
            End If
        End If
    End Sub

    Private Sub cmbCourseCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourseCode.SelectedValueChanged
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim Conn As New OleDb.OleDbConnection
        Conn.ConnectionString = ConString

        Conn.Open()
        'Course Part
        cmd = New OleDbCommand("Select Part From P_Course_Part Where CourseCode=? Order By Part_Seq_No", Conn)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", VB.Trim(cmbCourseCode.Text)))
        dr = cmd.ExecuteReader
        cmbPart.Items.Clear()
        Do While dr.Read
            cmbPart.Items.Add(VB.Trim(dr.GetString(0)))
        Loop

        Conn.Close()

        txtCourseDescription.Text = GetCourseDescToCourseCode(cmbCourseCode.Text)

    End Sub

    Private Sub txtRegNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegNumber.KeyPress
        Dim intKC As Short
        intKC = Asc(e.KeyChar)
        Call GetDigit(txtRegNumber.Text, intKC, Mode.Unsignedint)
        e.KeyChar = Chr(intKC)
        If intKC = 0 Then e.Handled = True
    End Sub

    Private Sub txtRegNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRegNumber.LostFocus
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim Conn As New OleDb.OleDbConnection
        Conn.ConnectionString = ConString
        ' A known registration fills and locks the name, father name and enrollment type, and
        ' skips focus ahead. The part comes from the student's last part sequence. An unknown
        ' number unlocks those fields for manual entry. An empty box unlocks only name and father
        ' name and leaves the enrollment type's state as it was.
        If Not Microsoft.VisualBasic.Trim(txtRegNumber.Text) = "" Then
            Conn.Open()
            cmd = New OleDbCommand("Select Registration_No,StudentName,FatherName,CourseCode,EnrollmentType,DOB From P_Student Where Registration_no=? ", Conn)
            cmd.Parameters.Add(New OleDbParameter("@Registration_no", CLng(txtRegNumber.Text)))
            dr = cmd.ExecuteReader
            If dr.Read Then
                txtName.Text = Microsoft.VisualBasic.Trim(dr.GetString(1))
                txtFatherName.Text = Microsoft.VisualBasic.Trim(dr.GetString(2))
                cmbCourseCode.Text = Microsoft.VisualBasic.Trim(dr.GetString(3))
                dtDOB = dr.GetDateTime(5)
                cmbPart.Text = Microsoft.VisualBasic.Trim(GetPart(dr.GetString(3), GetLastPartSeqNoOfStudent(txtRegNumber.Text)))
                cmbEnrollmentType.Text = Microsoft.VisualBasic.Trim(dr.GetString(4))

                txtName.Enabled = False
                txtFatherName.Enabled = False
                cmbEnrollmentType.Enabled = False
                txtAdditionalInfo.Focus()
            Else
                txtName.Enabled = True
                txtFatherName.Enabled = True
                cmbEnrollmentType.Enabled = True
                txtName.Focus()
            End If

            Conn.Close()
        Else
            txtName.Enabled = True
            txtFatherName.Enabled = True
            txtName.Focus()
        End If
    End Sub

    Private Sub txtReceiptNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReceiptNumber.KeyPress
        Dim intKC As Short
        intKC = Asc(e.KeyChar)
        Call GetDigit(txtReceiptNumber.Text, intKC, Mode.Unsignedint)
        e.KeyChar = Chr(intKC)
        If intKC = 0 Then e.Handled = True
    End Sub

    Private Sub ShowVoucher(ByVal VoucherNumber As Long)
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim Conn As New OleDb.OleDbConnection
        Conn.ConnectionString = ConString
        Dim I As Integer

        ' The permission check comes before the connection opens, so a refused user never touches
        ' the database and the form keeps its current contents.
        If Not Perm.Display = "Y" Then
            MsgBox("You are not authorised to display the voucher.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Conn.Open()

        cmd = New OleDbCommand("Select V_No,V_Type,V_Date,SessionCode,Reg_No,StudentName,FatherName,CourseCode,UserCode,Flag,Narration,BookNo,VSrNo,Part_Seq_No,AdditionalInfo,EnrollmentType From P_ReceiptVoucher Where V_No=" & VoucherNumber & " And V_Type=" & byteV_TYPE & " ", Conn)
        dr = cmd.ExecuteReader

        If dr.Read Then
            ' A found voucher's number, book and serial are locked so that an edit cannot move it
            ' to another identity.
            byteOperation = GC__MODIFY
            txtOperation.Text = "MODIFY"
            txtReceiptNumber.Enabled = False
            txtBookNo.Enabled = False
            txtVSrNo.Enabled = False

            txtBookNo.Text = dr.GetInt16(11)
            txtVSrNo.Text = dr.GetInt64(12)

            txtReceiptNumber.Text = dr.GetInt64(0)
            dtVoucherDate.Text = dr.GetDateTime(2)
            byteSessionCode = dr.GetByte(3)
            lblSession.Text = GetSessionDesciption(byteSessionCode)
            txtRegNumber.Text = dr.GetInt64(4)
            txtName.Text = dr.GetString(5)
            txtFatherName.Text = dr.GetString(6)
            cmbCourseCode.Text = Microsoft.VisualBasic.Trim(dr.GetString(7))
            txtCourseDescription.Text = GetCourseDescToCourseCode(dr.GetString(7))
            cmbPart.Text = Microsoft.VisualBasic.Trim(GetPart(dr.GetString(7), dr.GetByte(13)))
            strUserCode = dr.GetString(8)
            strUserName = GetUserNameToCode(strUserCode)
            txtUser.Text = VB.Trim(strUserName) & " (" & VB.Trim(strUserCode) & ")"
            txtNarration.Text = Microsoft.VisualBasic.Trim(dr.GetString(10))
            txtAdditionalInfo.Text = Microsoft.VisualBasic.Trim(dr.GetString(14))
            cmbEnrollmentType.Text = Microsoft.VisualBasic.Trim(dr.GetString(15))

            If Microsoft.VisualBasic.Trim(dr.GetString(9)) = "C" Then
                lblCancelVoucher.Visible = True
            Else
                lblCancelVoucher.Visible = False
            End If

            ' Non-ADMIN users get read-only DISPLAY when the voucher is dated on or before the
            ' admin lock date, or belongs to another user. For example, user U1 opening U2's
            ' voucher dated after the lock date still gets DISPLAY. The receipt number is
            ' re-enabled so another number can be typed.
            If Microsoft.VisualBasic.Trim(G__CURRENT_UID) <> "ADMIN" AndAlso (dr.GetDateTime(2) <= G__ADMIN_LOCK_DATE Or Not Microsoft.VisualBasic.Trim(G__CURRENT_UID) = Microsoft.VisualBasic.Trim(dr.GetString(8))) Then
                byteOperation = GC__DISPLAY
                txtOperation.Text = "DISPLAY"
                txtReceiptNumber.Enabled = True
            End If

            cmd = Nothing
            dr = Nothing

            ' Resetting Rows to 2 clears lines left by a previously shown voucher. Details fill
            ' from row 1 in SrNo order, always leaving one blank row at the end for entry. Two
            ' detail lines give Rows 4, with the cursor on row 3, amount column.
            cmd = New OleDbCommand("Select RC_Code,Amount From P_ReceiptVoucherDetails Where V_No=" & VoucherNumber & " And V_Type=" & byteV_TYPE & " Order By SrNo", Conn)
            dr = cmd.ExecuteReader
            I = 1
            Grid.Rows = 2

            Do While dr.Read
                Grid.set_TextMatrix(I, 0, dr.GetString(0))
                Grid.set_TextMatrix(I, 5, GetRC_DescToRC_Code(dr.GetString(0)))
                Grid.set_TextMatrix(I, 6, FormatNum(dr.GetDouble(1), 2))
                Grid.Rows = Grid.Rows + 1
                I = I + 1
            Loop
            Grid.Row = Grid.Rows - 1
            Grid.Col = 6
            cmd = Nothing
            dr = Nothing

            SetTotalAmount()
            SetCheqDdDetails()
        Else
            MsgBox("Invalid Voucher Number.", MsgBoxStyle.Critical)
            txtReceiptNumber.Focus()
            cmd = Nothing
            dr = Nothing
            Conn.Close()
            Exit Sub
        End If
        cmd = Nothing
        dr = Nothing

        Conn.Close()
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    ''' <summary>
    ''' The cancel label is the on-form cancel marker, which ShowVoucher sets from a Flag of "C".
    ''' Outside modify mode this does nothing.
    ''' </summary>
    Private Sub CancelVoucher()
        If byteOperation = GC__MODIFY Then
            If lblCancelVoucher.Visible Then
                lblCancelVoucher.Visible = False
            Else
                lblCancelVoucher.Visible = True
            End If
        End If
    End Sub

End Class
