' Creates, edits, deletes and prints transfer certificates, one stored row per student
' registration number in P_TransferCertificate. A registration number typed in, a certificate
' number typed in, or PageUp/PageDown all lead to ShowCertificate, then CheckRegNo, then
' CollectDetails. CollectDetails fills the screen and the form-level strings that printing reads
' later. It also sets byteOperation to modify when a stored certificate exists and to new
' otherwise. SaveData reads byteOperation to choose between insert, delete-then-insert and delete,
' all in one transaction. Printing needs PrintReport to run first so the PD print-page handler has
' its row spacing; every method that touches the database opens its own OleDb connection.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing
Imports DatabaseLibrary
Imports CommonLibrary
Imports IntactPrinting
Imports ViewLayoutSetting
Public Class frmTransferCertificate
    ''' <summary>
    ''' Permission flags for this screen. AddNew, Modify, Delete and Print are each compared with
    ''' "Y" before SaveData writes anything or a print dialog opens.
    ''' </summary>
    Private Perm As New PermissionOnCCC(955)
    'Printing Section
    Public byteOperation As Byte
    Public lngTCNumber As Long
    Private strUserCode As String
    Private strUserName As String
    ''' <summary>
    ''' Next certificate number. Load computes it for display, and SaveData computes it again under
    ''' a table lock, so the number shown on screen can change at save.
    ''' </summary>
    Dim lngNewVNo As Long
    Private Page As Long
    Private MyFont As Font
    Private MyTempFont As Font
    Private IsReportHeader As Boolean
    Private IsPageHeader As Boolean
    Private IsReportFooter As Boolean
    Private IsPageFooter As Boolean
    Private LinePerPage As Single
    ''' <summary>
    ''' PD_PrintPage sets these two to the top-left corner of the page margins, and every ViewLayout
    ''' position is added to them.
    ''' </summary>
    Private YCo_ordinate As Single
    Private LeftMarg As Single
    Private RightMarg As Single
    Private HeightOfNextLine As Single
    ''' <summary>
    ''' Alignment formats, which PrintReport sets to near, center and far.
    ''' </summary>
    Private LeftAline As New StringFormat
    Private CenterAline As New StringFormat
    Private RightAline As New StringFormat
    Private sf As StringFormat = StringFormat.GenericTypographic
    Private RepSection As Byte
    Private TotReceived As Double
    Private TotPayment As Double
    Private tmpAmt As Double

    Private MyConnG = New OleDb.OleDbConnection
    Private cmd1 As OleDb.OleDbCommand
    Private dtRd1 As OleDb.OleDbDataReader
    Dim strCourseCode As String
    Dim BytePartSeqNo As Byte
    ''' <summary>
    ''' Permanent and local address lines, contact numbers, enrollment number, date of birth,
    ''' previous school, TC-submitted flag and course code. CollectDetails fills them and
    ''' PD_PrintPage prints them. When a lookup returns no row they keep the values of the
    ''' previously loaded student.
    ''' </summary>
    Dim PAddress1 As String
    Dim PAddress2 As String
    Dim LAddress1 As String
    Dim LAddress2 As String
    Dim CellNos As String
    Dim EnrollNo As String
    Dim strDOB As String
    Dim dtDOB As Date
    Dim LastSchoolName As String
    Dim TCSubmitted As String
    Dim Course As String
    ''' <summary>
    ''' Vertical gap between the printed rows for parts I, II and III. PrintReport sets it, with 40
    ''' when the print setting is blank, and PD_PrintPage adds it once per row.
    ''' </summary>
    Dim lnSpace As Integer
    ''' <summary>
    ''' Prepares a blank certificate in new mode: it proposes the next number, fills the session
    ''' list, applies the current session, date and user, and finally loads the prefix of the latest
    ''' certificate.
    ''' </summary>
    Private Sub frmTransferCertificate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cmd1 As OleDb.OleDbCommand
        Dim dtRd1 As OleDb.OleDbDataReader
        Dim MyConnG = New OleDb.OleDbConnection
        MyConnG.ConnectionString = ConString
        MyConnG.open()
        Me.MdiParent = MDIParent1
        byteOperation = GC__ADDNEW
        txtOperation.Text = "NEW"
        GroupBox3.Enabled = False
        'Mode=New
        If byteOperation = GC__ADDNEW Then
            ' Max returns NULL on an empty table, and its ToString is "", so numbering starts at
            ' 1. If the highest stored number is 57, the screen shows 58.
            cmd1 = New OleDb.OleDbCommand("Select Max(CertificateNo) From P_TransferCertificate", MyConnG)
            If cmd1.ExecuteScalar.ToString = "" Then
                lngNewVNo = 0
            Else
                ' Runs the same Max query a second time to get the numeric value after the empty
                ' check.
                lngNewVNo = cmd1.ExecuteScalar
            End If
            lngNewVNo = lngNewVNo + 1
            txtTCNo.Text = lngNewVNo
            cmd1 = Nothing
        End If
        'SESSION CODE
        cmd1 = New OleDb.OleDbCommand("Select SessionCode From P_Session", MyConnG)
        dtRd1 = cmd1.ExecuteReader
        cmbSessionCode.Items.Clear()
        While dtRd1.Read
            ' SessionCode is read with GetByte, so the column must hold a byte-sized value or this
            ' read throws.
            cmbSessionCode.Items.Add(dtRd1.GetByte(0))
        End While
        cmd1 = Nothing
        cmbSessionCode.Text = G__CUR_SESSIONCODE
        txtSessionDescription.Text = G__CUR_SESSIONDESC
        'OTHERS  
        dtDateOfIssue.Text = G__CUR_DATE
        strUserCode = G__CURRENT_UID
        strUserName = G__CURRENT_UNAME
        txtUser.Text = Trim(strUserName) + " (" + Trim(strUserCode) + ")"
        txtRegNumber.Focus()
        ' The connection is closed before PrintLastPrefixNo, which opens its own.
        MyConnG.Close()
        PrintLastPrefixNo()
    End Sub

    ''' <summary>
    ''' Esc closes the form through ExitPoint, and Enter is turned into Tab so data entry moves
    ''' field to field. Setting KeyAscii to 0 would mark the key as handled.
    ''' </summary>
    Private Sub frmTransferCertificate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = vbKeyEscape Then ExitPoint()
        If KeyAscii = vbKeyReturn Then SendKeys.Send("{TAB}")
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts: Ctrl+S saves, Ctrl+D deletes, Alt+F finds a registration number, and
    ''' PageUp/PageDown step through certificates by number.
    ''' </summary>
    Private Sub frmTransferCertificate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = e.KeyCode
        ' Integer-dividing KeyData by &H10000 keeps only the modifier bits: Shift gives 1, Ctrl
        ' gives 2 and Alt gives 4. Ctrl+Shift+S gives 3, so it does not match the Ctrl+S test.
        Dim Shift As Short = e.KeyData \ &H10000
        Dim lngVNo As Long
        If (KeyCode = vbKeyS) And (Shift = 2) And (byteOperation <> GC__DISPLAY) Then '5=View Operation
            e.SuppressKeyPress = True
            SaveData()
            Exit Sub
        End If
        ' Delete runs through SaveData with the mode switched to delete. If SaveData leaves early,
        ' for example because permission is refused or a field is blank, the mode is still delete
        ' and is put back to modify here.
        If (KeyCode = vbKeyD) And (Shift = 2) And (byteOperation <> GC__ADDNEW) Then 'Ctrl+D(Delete)
            byteOperation = GC__DELETE '3=Delete
            txtOperation.Text = "DELETE"
            e.SuppressKeyPress = True
            SaveData()
            If byteOperation = GC__DELETE Then byteOperation = GC__MODIFY
            If byteOperation = GC__MODIFY Then txtOperation.Text = "MODIFY"
            Exit Sub
        End If
        ' Find is offered only in new mode. It fills txtRegNumber, whose LostFocus then loads the
        ' student.
        If (KeyCode = vbKeyF) And (Shift = 4) And (byteOperation = GC__ADDNEW) Then 'Alt+F (Find)
            ShowFindAndSetRegistrationNo(txtRegNumber)
            Exit Sub
        End If
        If KeyCode = vbKeyPageUp Then
            e.SuppressKeyPress = True
            ' Looks for the nearest lower certificate number. With none, it returns 0, and the
            ' form is closed and opened again as a fresh blank form.
            lngVNo = PreVoucherNumber()
            If lngVNo > 0 Then
                ShowCertificate(lngVNo)
            Else
                Me.Close()
                ShowTransferCertificateForm()
            End If

        End If
        If KeyCode = vbKeyPageDown Then
            e.SuppressKeyPress = True
            ' Same as PageUp, but in the other direction, using the nearest higher certificate
            ' number.
            lngVNo = NextVoucherNumber()
            If lngVNo > 0 Then
                ShowCertificate(lngVNo)
            Else
                Me.Close()
                ShowTransferCertificateForm()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Returns the smallest certificate number above the one in txtTCNo, or 0 when none is higher.
    ''' With stored numbers 3, 5 and 9, the box showing 5 gives 9, and showing 9 gives NULL and so
    ''' 0.
    ''' </summary>
    Private Function NextVoucherNumber() As Long
        Dim cmd1 As OleDb.OleDbCommand
        Dim lngCurVNo As Long
        Dim lngVNo As Long
        Dim MyConn1 = New OleDb.OleDbConnection
        MyConn1.ConnectionString = ConString
        MyConn1.Open()
        cmd1 = New OleDb.OleDbCommand("Select Min(CertificateNo) From P_TransferCertificate Where CertificateNo>? ", MyConn1)
        ' OleDb binds "?" placeholders by position, so the parameter name is only a label. The
        ' text box value is passed as is.
        cmd1.Parameters.Add(New OleDbParameter("@CertificateNo", txtTCNo.Text))
        If cmd1.ExecuteScalar.ToString = "" Then
            lngVNo = 0
        Else
            lngVNo = cmd1.ExecuteScalar
        End If
        cmd1 = Nothing
        'Close Connection
        lngCurVNo = lngVNo
        MyConn1.Close()
        Return lngCurVNo
    End Function

    ''' <summary>
    ''' Returns the largest certificate number below the one in txtTCNo, or 0 when none is lower.
    ''' With 3, 5 and 9 stored, 5 gives 3 and 3 gives 0.
    ''' </summary>
    Private Function PreVoucherNumber() As Long
        Dim cmd1 As OleDb.OleDbCommand
        Dim lngCurVNo As Long
        Dim lngVNo As Long
        Dim MyConn1 = New OleDb.OleDbConnection
        MyConn1.ConnectionString = ConString
        MyConn1.Open()

        cmd1 = New OleDb.OleDbCommand("Select Max(CertificateNo) From P_TransferCertificate Where CertificateNo<? ", MyConn1)
        cmd1.Parameters.Add(New OleDbParameter("@CertificateNo", txtTCNo.Text))
        If cmd1.ExecuteScalar.ToString = "" Then
            lngVNo = 0
        Else
            lngVNo = cmd1.ExecuteScalar
        End If
        cmd1 = Nothing

        lngCurVNo = lngVNo
        'Close Connection
        MyConn1.Close()
        Return lngCurVNo
    End Function

    ''' <summary>
    ''' Clears the registration box before closing. A LostFocus on that box during the close then
    ''' takes the blank branch of txtRegNumber_LostFocus instead of looking up a student.
    ''' </summary>
    Private Sub ExitPoint()
        txtRegNumber.Text = ""
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub

    ''' <summary>
    ''' Shows the description of the chosen session. A blank code skips the lookup, but the
    ''' connection is still opened and closed.
    ''' </summary>
    Private Sub cmbSessionCode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSessionCode.SelectedValueChanged
        Dim cmd1 As OleDb.OleDbCommand
        Dim MyConn1 = New OleDb.OleDbConnection
        MyConn1.ConnectionString = ConString
        MyConn1.open()
        cmd1 = New OleDb.OleDbCommand("Select SessionDesc From P_Session Where SessionCode=? ", MyConn1)
        cmd1.Parameters.Add(New OleDbParameter("@SessionCode", Trim(cmbSessionCode.Text)))
        If Trim(cmbSessionCode.Text) = "" Then
        Else
            txtSessionDescription.Text = Trim(cmd1.ExecuteScalar)
        End If
        cmd1 = Nothing
        MyConn1.Close()
    End Sub

    ''' <summary>
    ''' GetDigit screens the key against the unsigned-integer mode. A KeyAscii of 0 afterwards
    ''' rejects the keystroke.
    ''' </summary>
    Private Sub txtTCNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTCNo.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        GetDigit(txtTCNo.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Leaving the certificate-number box loads that certificate. The text is converted to Long for
    ''' ShowCertificate, and a number with no row leaves the screen unchanged.
    ''' </summary>
    Private Sub txtTCNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTCNo.LostFocus
        If Trim(txtTCNo.Text) = "" Then Exit Sub
        ShowCertificate(txtTCNo.Text)
    End Sub

    Private Sub txtRegNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegNumber.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        GetDigit(txtRegNumber.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' A blank registration number clears the student display. Otherwise CheckRegNo validates the
    ''' number and loads everything through CollectDetails.
    ''' </summary>
    Private Sub txtRegNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRegNumber.LostFocus
        If Trim(txtRegNumber.Text) = "" Then
            txtStudentName.Text = ""
            txtFatherName.Text = ""
            txtCourse.Text = ""
        Else
            CheckRegNo(txtRegNumber.Text)
        End If
    End Sub

    ''' <summary>
    ''' Writes the current mode's change after checking permission, required fields and the date
    ''' order of each enabled part. An Ok in the ShowQuit confirmation is needed before anything is
    ''' written.
    ''' </summary>
    Private Sub SaveData()
        Dim cmd1 As OleDb.OleDbCommand
        If Perm.AddNew <> "Y" And byteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to make new Transfer Certificate.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Modify <> "Y" And byteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify Transfer Certificate.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Delete <> "Y" And byteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete Transfer Certificate.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Display mode never writes. The check sits after the permission tests, so a refused
        ' permission message takes priority.
        If byteOperation = GC__DISPLAY Then Exit Sub
        Dim MyConnU = New OleDb.OleDbConnection
        MyConnU.ConnectionString = ConString
        MyConnU.Open()
        ' Each validation failure closes the connection opened just above before leaving, so no
        ' path out of this block leaves it open.
        If Trim(txtTCNo.Text) = "" Then
            MsgBox("TC Number Should Not Be Blank.", MsgBoxStyle.Critical)
            txtTCNo.Focus()
            MyConnU.Close()
            Exit Sub
        End If
        ' A blank student name means CheckRegNo did not find the registration number, so it serves
        ' as the registration check.
        If Trim(txtStudentName.Text) = "" Then
            MsgBox("Wrong Registration Number.", MsgBoxStyle.Critical)
            txtRegNumber.Focus()
            MyConnU.Close()
            Exit Sub
        End If
        If Trim(cmbSessionCode.Text) = "" Then
            MsgBox("Wrong Session Code.", MsgBoxStyle.Critical)
            cmbSessionCode.Focus()
            MyConnU.Close()
            Exit Sub
        End If
        'Checking between date
        If dtA1.Enabled = True Then
            If Trim(dtA1.Text) <> "" And Trim(dtP1.Text) <> "" Then
                If dtP1.Value < dtA1.Value Then
                    MsgBox("Promotion Date Must Be After Admission Date.", MsgBoxStyle.Critical)
                    dtP1.Focus()
                    MyConnU.Close()
                    Exit Sub
                End If
            End If
            If Trim(dtP1.Text) <> "" And Trim(dtL1.Text) <> "" Then
                If dtL1.Value < dtP1.Value Then
                    MsgBox("Leaving Date Should Not Be Before Promotion Date.", MsgBoxStyle.Critical)
                    dtL1.Focus()
                    MyConnU.Close()
                    Exit Sub
                End If
            End If
            If Trim(dtA1.Text) <> "" And Trim(dtL1.Text) <> "" Then
                If dtL1.Value < dtA1.Value Then
                    MsgBox("Leaving Date Must Be After Admission Date.", MsgBoxStyle.Critical)
                    dtL1.Focus()
                    MyConnU.Close()
                    Exit Sub
                End If
            End If
        End If
        If dtA2.Enabled = True Then
            If Trim(dtA2.Text) <> "" And Trim(dtP2.Text) <> "" Then
                If dtP2.Value < dtA2.Value Then
                    MsgBox("Promotion Date Must Be After Admission Date.", MsgBoxStyle.Critical)
                    dtP2.Focus()
                    MyConnU.Close()
                    Exit Sub
                End If
            End If
            If Trim(dtP2.Text) <> "" And Trim(dtL2.Text) <> "" Then
                If dtL2.Value < dtP2.Value Then
                    MsgBox("Leaving Date Should Not Be Before Promotion Date.", MsgBoxStyle.Critical)
                    dtL2.Focus()
                    MyConnU.Close()
                    Exit Sub
                End If
            End If
            If Trim(dtA2.Text) <> "" And Trim(dtL2.Text) <> "" Then
                If dtL2.Value < dtA2.Value Then
                    MsgBox("Leaving Date Must Be After Admission Date.", MsgBoxStyle.Critical)
                    dtL2.Focus()
                    MyConnU.Close()
                    Exit Sub
                End If
            End If
        End If
        If dtA3.Enabled = True Then
            If Trim(dtA3.Text) <> "" And Trim(dtP3.Text) <> "" Then
                If dtP3.Value < dtA3.Value Then
                    MsgBox("Promotion Date Must Be After Admission Date.", MsgBoxStyle.Critical)
                    dtP3.Focus()
                    MyConnU.Close()
                    Exit Sub
                End If
            End If
            If Trim(dtP3.Text) <> "" And Trim(dtL3.Text) <> "" Then
                If dtL3.Value < dtP3.Value Then
                    MsgBox("Leaving Date Should Not Be Before Promotion Date.", MsgBoxStyle.Critical)
                    dtL3.Focus()
                    MyConnU.Close()
                    Exit Sub
                End If
            End If
            If Trim(dtA3.Text) <> "" And Trim(dtL3.Text) <> "" Then
                If dtL3.Value < dtA3.Value Then
                    MsgBox("Leaving Date Must Be After Admission Date.", MsgBoxStyle.Critical)
                    dtL3.Focus()
                    MyConnU.Close()
                    Exit Sub
                End If
            End If
        End If
        ' ShowQuit asks for confirmation for the current mode and leaves the answer in MYQUIT.
        ShowQuit(byteOperation)
        If MYQUIT = YES Then
            Dim MyTran As OleDbTransaction
            MyTran = MyConnU.BeginTransaction
            Try
                ' TABLOCKX with HOLDLOCK is a SQL Server table hint. It takes an exclusive table
                ' lock held until commit or rollback, so two users saving at once cannot both read
                ' the same Max and insert duplicate numbers.
                cmd1 = New OleDb.OleDbCommand("Select Max(CertificateNo) From P_TransferCertificate WITH(TABLOCKX,HOLDLOCK) ", MyConnU)
                cmd1.Transaction = MyTran
                If cmd1.ExecuteScalar.ToString = "" Then
                    lngNewVNo = 0
                Else
                    lngNewVNo = cmd1.ExecuteScalar
                End If
                'New Voucher No 
                If byteOperation = GC__ADDNEW Then
                    lngNewVNo = lngNewVNo + 1
                    txtTCNo.Text = lngNewVNo
                    cmd1 = Nothing
                End If
                If byteOperation = GC__ADDNEW Then
                    strUserCode = G__CURRENT_UID
                End If
                ' Modify and delete both remove rows by registration number, not certificate
                ' number. A modify is therefore delete-then-insert, reusing the number already in
                ' txtTCNo, and one registration keeps a single certificate row.
                If byteOperation = GC__MODIFY Or byteOperation = GC__DELETE Then
                    cmd1 = New OleDb.OleDbCommand("Delete From P_TransferCertificate Where Registration_No=? ", MyConnU)
                    cmd1.Parameters.Add(New OleDbParameter("@Registration_No", txtRegNumber.Text))
                    cmd1.Transaction = MyTran
                    cmd1.ExecuteNonQuery()
                    cmd1 = Nothing
                End If
                If byteOperation = GC__ADDNEW Or byteOperation = GC__MODIFY Then
                    ' The issue date is written into the SQL text through MakeDateConstForUpdt for
                    ' the configured database environment, and the part number through Byte.Parse.
                    ' A blank or non-numeric part combo throws here, inside the Try, so the
                    ' transaction is rolled back.
                    cmd1 = New OleDb.OleDbCommand("Insert Into P_TransferCertificate " & _
                    "(Registration_No,CertificateNoPrefix,CertificateNo,IssueDate,SessionCode,ADate1,PDate1,LDate1,ADate2,PDate2,LDate2,ADate3,PDate3,LDate3,CouseofLeaving,Remark,UserCode,TCForPart) " & _
                    "Values(?," & _
                              "?," & _
                                "?," & _
                   MakeDateConstForUpdt(dtDateOfIssue.Value, G__DATABASE_ENV) & "," & _
                    "?," & _
                   "?,?,?,?,?,?,?,?,?,?,?,?," & _
                    Byte.Parse(cmbTCForPart.Text) & ")", MyConnU)
                    ' Parameters must be added in exactly the column order of the "?" placeholders
                    ' above, because OleDb ignores the names.
                    cmd1.Parameters.Add(New OleDbParameter("@Registration_No", txtRegNumber.Text))
                    cmd1.Parameters.Add(New OleDbParameter("@CertificateNoPrefix", Trim(txtTCNoPrefix.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@CertificateNo", txtTCNo.Text))
                    cmd1.Parameters.Add(New OleDbParameter("@SessionCode", cmbSessionCode.Text))
                    ' An unchecked picker stores NULL. A checked one stores its displayed text in
                    ' dd-MMM-yyyy format, which the database has to parse as a date.
                    cmd1.Parameters.Add(New OleDbParameter("@ADate1", IIf(dtA1.Checked = False, DBNull.Value, dtA1.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@PDate1", IIf(dtP1.Checked = False, DBNull.Value, dtP1.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@LDate1", IIf(dtL1.Checked = False, DBNull.Value, dtL1.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@ADate2", IIf(dtA2.Checked = False, DBNull.Value, dtA2.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@PDate2", IIf(dtP2.Checked = False, DBNull.Value, dtP2.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@LDate2", IIf(dtL2.Checked = False, DBNull.Value, dtL2.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@ADate3", IIf(dtA3.Checked = False, DBNull.Value, dtA3.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@PDate3", IIf(dtP3.Checked = False, DBNull.Value, dtP3.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@LDate3", IIf(dtL3.Checked = False, DBNull.Value, dtL3.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@CouseofLeaving", Trim(txtCauseOfLeave.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@Remark", Trim(txtRemark.Text)))
                    cmd1.Parameters.Add(New OleDbParameter("@UserCode", Trim(strUserCode)))
                    cmd1.Transaction = MyTran
                    cmd1.ExecuteNonQuery()
                    cmd1 = Nothing
                End If
                ' After a commit the form switches to modify mode in every case, delete included.
                ' A second Ctrl+S then rewrites the same registration's row instead of taking a
                ' new number.
                MyTran.Commit()
                MyConnU.Close()
                byteOperation = GC__MODIFY
                txtOperation.Text = "MODIFY"
                GroupBox3.Enabled = True

            Catch oExp As Exception
                ' Any failure in the block shows the error, undoes every statement in the
                ' transaction and leaves byteOperation unchanged, so the user can correct and save
                ' again. In new mode txtTCNo may already hold the newly computed number.
                MsgBox(oExp.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                MyTran.Rollback()
                MyConnU.Close()
            End Try
        ElseIf byteOperation = GC__DELETE Then 'SET FOR MODIFY OR SHOW IF USER MARKED QUIT FOR DELETE OPERATION
            byteOperation = GC__MODIFY
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Finds the registration number for a certificate number, then loads everything through
    ''' CheckRegNo. The number is placed into the SQL text directly, and an unknown number returns
    ''' quietly, leaving the screen as it was.
    ''' </summary>
    Private Sub ShowCertificate(ByVal TCNo As Long)
        Dim cmd1 As OleDb.OleDbCommand
        Dim dtRd1 As OleDb.OleDbDataReader
        Dim RegNo As Long
        Dim MyConn1 = New OleDb.OleDbConnection
        MyConn1.ConnectionString = ConString
        MyConn1.Open()
        cmd1 = New OleDb.OleDbCommand("Select Registration_No From P_TransferCertificate Where CertificateNo=" & TCNo & " ", MyConn1)
        dtRd1 = cmd1.ExecuteReader
        If dtRd1.Read = True Then
            ' GetInt64 requires Registration_No to be a 64-bit integer column.
            RegNo = dtRd1.GetInt64(0)
            ' This connection is closed before CheckRegNo, which opens its own.
            MyConn1.Close()
            CheckRegNo(RegNo)
        Else
            MyConn1.Close()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Confirms the student exists and shows name, father's name and course description. A missing
    ''' student clears those boxes and stops before CollectDetails, so the blank name later blocks
    ''' SaveData and printing.
    ''' </summary>
    Private Sub CheckRegNo(ByVal RegNo As Long)
        Dim cmd1 As OleDb.OleDbCommand
        Dim dtRd1 As OleDb.OleDbDataReader
        Dim MyConn1 = New OleDb.OleDbConnection
        MyConn1.ConnectionString = ConString
        MyConn1.Open()
        cmd1 = New OleDb.OleDbCommand("Select Registration_No,StudentName,FatherName,CourseCode From P_Student Where Registration_No=" & RegNo & " ", MyConn1)
        dtRd1 = cmd1.ExecuteReader
        If dtRd1.Read = True Then
            txtStudentName.Text = Trim(dtRd1.GetString(1))
            txtFatherName.Text = Trim(dtRd1.GetString(2))
            txtCourse.Text = Trim(GetCourseDescToCourseCode(dtRd1.GetString(3)))
            ' Keeps the raw course code alongside the description shown in txtCourse.
            strCourseCode = dtRd1.GetString(3)
        Else
            MsgBox("Wrong Registration Number.", MsgBoxStyle.Critical)
            txtStudentName.Text = ""
            txtFatherName.Text = ""
            txtCourse.Text = ""
            MyConn1.Close()
            Exit Sub
        End If
        MyConn1.Close()
        CollectDetails(RegNo)
    End Sub

    ''' <summary>
    ''' Copies the prefix of the highest-numbered certificate into the prefix box, so new
    ''' certificates default to the latest prefix. On an empty table the lookup for number 0 finds
    ''' no row and the box is left unchanged.
    ''' </summary>
    Private Sub PrintLastPrefixNo()
        Dim cmd1 As OleDb.OleDbCommand
        Dim dtRd1 As OleDb.OleDbDataReader
        Dim MyConn1 = New OleDb.OleDbConnection
        MyConn1.ConnectionString = ConString
        MyConn1.Open()
        Dim lngLastTCNo As Long
        cmd1 = New OleDb.OleDbCommand("Select Max(CertificateNo) From P_TransferCertificate", MyConn1)
        If cmd1.ExecuteScalar.ToString = "" Then
            lngLastTCNo = 0
        Else
            lngLastTCNo = cmd1.ExecuteScalar
        End If
        cmd1 = Nothing
        cmd1 = New OleDb.OleDbCommand("Select CertificateNoPrefix From P_TransferCertificate Where CertificateNo=" & lngLastTCNo & "", MyConn1)
        dtRd1 = cmd1.ExecuteReader
        If dtRd1.Read = True Then
            txtTCNoPrefix.Text = dtRd1.GetString(0)
        End If
        cmd1 = Nothing
        dtRd1 = Nothing

        MyConn1.Close()

    End Sub

    ''' <summary>
    ''' Gathers everything the certificate shows or prints for one registration: student details,
    ''' permanent address, enrollment parts with their dates, and whether a transfer certificate was
    ''' handed in. It ends by choosing modify mode for a stored certificate or new mode otherwise.
    ''' </summary>
    Private Sub CollectDetails(ByVal RegNo As Long)
        ' Resets the prefix to the latest one first; a stored certificate overwrites it further
        ' down.
        PrintLastPrefixNo()
        Dim cmd1 As OleDb.OleDbCommand
        Dim dtRd1 As OleDb.OleDbDataReader
        Dim MyConn1 = New OleDb.OleDbConnection
        MyConn1.ConnectionString = ConString
        MyConn1.Open()
        cmbTCForPart.Items.Clear()
        cmd1 = New OleDb.OleDbCommand("Select StudentName,FatherName,Address,Location,City,State,Contact_No1,Contact_No2,DOB,CourseCode,Enrollment_No From P_Student Where Registration_No=" & RegNo & " ", MyConn1)
        dtRd1 = cmd1.ExecuteReader
        If dtRd1.Read = True Then
            txtStudentName.Text = dtRd1.GetString(0)
            txtFatherName.Text = dtRd1.GetString(1)
            ' Builds each address as two lines, "address location " and "city state.".
            LAddress1 = Trim(dtRd1.GetString(2)) + " " + Trim(dtRd1.GetString(3)) + " "
            LAddress2 = Trim(dtRd1.GetString(4)) + " " + Trim(dtRd1.GetString(5)) + "."
            ' Joins the contact numbers with a comma only when the second is present: "98" and ""
            ' give "98 ", while "98" and "76" give "98,76".
            CellNos = Trim(dtRd1.GetString(6)) & IIf(Trim(dtRd1.GetString(7)) = "", " ", ",") & Trim(dtRd1.GetString(7))
            dtDOB = dtRd1.GetDateTime(8)
            Course = dtRd1.GetString(9)
            EnrollNo = dtRd1.GetString(10)
        End If
        cmd1 = Nothing
        dtRd1 = Nothing

        cmd1 = New OleDb.OleDbCommand("Select P_Address,P_Location,P_City,P_State,PreviousSchool From P_DSSInfoOfStudent Where Registration_No=" & RegNo & " ", MyConn1)
        dtRd1 = cmd1.ExecuteReader
        If dtRd1.Read = True Then
            PAddress1 = Trim(dtRd1.GetString(0)) + " " + Trim(dtRd1.GetString(1)) + " "
            PAddress2 = Trim(dtRd1.GetString(2)) + " " + Trim(dtRd1.GetString(3)) + "."
            LastSchoolName = dtRd1.GetString(4)
        End If
        cmd1 = Nothing
        dtRd1 = Nothing

        ' Default for every part: admission today, and promotion and leaving from the marks-sheet
        ' date via getPromotionDate, or today if there is none. All rows start disabled and are
        ' enabled only by the enrollment rows read below.
        dtA1.Value = G__CUR_DATE
        dtP1.Value = getPromotionDate(RegNo, 1)
        dtL1.Value = getPromotionDate(RegNo, 1)
        dtA1.Enabled = False
        dtP1.Enabled = False
        dtL1.Enabled = False

        dtA2.Value = G__CUR_DATE
        dtP2.Value = getPromotionDate(RegNo, 2)
        dtL2.Value = getPromotionDate(RegNo, 2)
        dtA2.Enabled = False
        dtP2.Enabled = False
        dtL2.Enabled = False

        dtA3.Value = G__CUR_DATE
        dtP3.Value = getPromotionDate(RegNo, 3)
        dtL3.Value = getPromotionDate(RegNo, 3)
        dtA3.Enabled = False
        dtP3.Enabled = False
        dtL3.Enabled = False

        ' Rows come in ascending part order, and each part n enables rows 1 to n and rebuilds the
        ' part list as 1 to n with n selected. The highest enrolled part therefore wins. With
        ' parts 1 and 2 enrolled, the list ends as 1, 2 with 2 selected.
        cmd1 = New OleDb.OleDbCommand("Select Part_Seq_No,DOU From P_StudentInPart Where Registration_No=" & RegNo & " Order By Part_Seq_No", MyConn1)
        dtRd1 = cmd1.ExecuteReader
        While dtRd1.Read
            If dtRd1.GetByte(0) = 1 Then dtA1.Value = dtRd1.GetDateTime(1) : dtA1.Enabled = True : dtP1.Enabled = True : dtL1.Enabled = True : cmbTCForPart.Items.Add("1") : cmbTCForPart.Text = "1"
            If dtRd1.GetByte(0) = 2 Then dtA2.Value = dtRd1.GetDateTime(1) : dtA1.Enabled = True : dtP1.Enabled = True : dtL1.Enabled = True : dtA2.Enabled = True : dtP2.Enabled = True : dtL2.Enabled = True : cmbTCForPart.Items.Clear() : cmbTCForPart.Items.Add("1") : cmbTCForPart.Items.Add("2") : cmbTCForPart.Text = "2"
            If dtRd1.GetByte(0) = 3 Then dtA3.Value = dtRd1.GetDateTime(1) : dtA1.Enabled = True : dtP1.Enabled = True : dtL1.Enabled = True : dtA2.Enabled = True : dtP2.Enabled = True : dtL2.Enabled = True : dtA3.Enabled = True : dtP3.Enabled = True : dtL3.Enabled = True : cmbTCForPart.Items.Clear() : cmbTCForPart.Items.Add("1") : cmbTCForPart.Items.Add("2") : cmbTCForPart.Items.Add("3") : cmbTCForPart.Text = "3"
        End While
        cmd1 = Nothing
        dtRd1 = Nothing

        ' TCSubmitted is "Yes" when the student has a submitted document whose required-document
        ' description is 'Transfer Certificate', and "No" otherwise. It is only used for printing.
        cmd1 = New OleDb.OleDbCommand("Select P_DocumentsSubmitted.DocCodeSeq From P_DocumentsSubmitted,P_RequiredDocument Where P_DocumentsSubmitted.DocCodeSeq=P_RequiredDocument.DocCodeSeq And Registration_No=" & RegNo & " And DocDesc='Transfer Certificate'", MyConn1)
        dtRd1 = cmd1.ExecuteReader
        If dtRd1.Read = True Then
            TCSubmitted = "Yes"
        Else
            TCSubmitted = "No"
        End If
        cmd1 = Nothing
        dtRd1 = Nothing

        'Checking for already stored data
        cmd1 = New OleDb.OleDbCommand("Select Registration_No,CertificateNoPrefix,CertificateNo,IssueDate,SessionCode,ADate1,PDate1,LDate1,ADate2,PDate2,LDate2,ADate3,PDate3,LDate3,CouseofLeaving,Remark,UserCode,TCForPart From P_TransferCertificate Where Registration_No=" & RegNo & " ", MyConn1)
        dtRd1 = cmd1.ExecuteReader
        If dtRd1.Read = True Then
            byteOperation = GC__MODIFY '2=modify
            txtOperation.Text = "MODIFY"
            GroupBox3.Enabled = True
            txtRegNumber.Text = dtRd1.GetInt64(0)
            txtTCNoPrefix.Text = dtRd1.GetString(1)
            txtTCNo.Text = dtRd1.GetInt64(2)
            dtDateOfIssue.Value = dtRd1.GetDateTime(3)
            cmbSessionCode.Text = dtRd1.GetByte(4)
            ' A NULL date is shown unchecked with a single-space format, so the picker looks
            ' empty. SaveData then stores it as NULL again and skips it in the order checks.
            If dtRd1.IsDBNull(5) = True Then
                dtA1.Checked = False
                dtA1.CustomFormat = " "
            Else
                dtA1.Value = dtRd1.GetDateTime(5)
                dtA1.CustomFormat = "dd-MMM-yyyy"
            End If
            If dtRd1.IsDBNull(6) = True Then
                dtP1.Checked = False
                dtP1.CustomFormat = " "
            Else
                dtP1.Value = dtRd1.GetDateTime(6)
                dtP1.CustomFormat = "dd-MMM-yyyy"
            End If
            If dtRd1.IsDBNull(7) = True Then
                dtL1.Checked = False
                dtL1.CustomFormat = " "
            Else
                dtL1.Value = dtRd1.GetDateTime(7)
                dtL1.CustomFormat = "dd-MMM-yyyy"
            End If
            If dtRd1.IsDBNull(8) = True Then
                dtA2.Checked = False
                dtA2.CustomFormat = " "
            Else
                dtA2.Value = dtRd1.GetDateTime(8)
                dtA2.CustomFormat = "dd-MMM-yyyy"
            End If
            If dtRd1.IsDBNull(9) = True Then
                dtP2.Checked = False
                dtP2.CustomFormat = " "
            Else
                dtP2.Value = dtRd1.GetDateTime(9)
                dtP2.CustomFormat = "dd-MMM-yyyy"
            End If
            If dtRd1.IsDBNull(10) = True Then
                dtL2.Checked = False
                dtL2.CustomFormat = " "
            Else
                dtL2.Value = dtRd1.GetDateTime(10)
                dtL2.CustomFormat = "dd-MMM-yyyy"
            End If
            If dtRd1.IsDBNull(11) = True Then
                dtA3.Checked = False
                dtA3.CustomFormat = " "
            Else
                dtA3.Value = dtRd1.GetDateTime(11)
                dtA3.CustomFormat = "dd-MMM-yyyy"
            End If
            If dtRd1.IsDBNull(12) = True Then
                dtP3.Checked = False
                dtP3.CustomFormat = " "
            Else
                dtP3.Value = dtRd1.GetDateTime(12)
                dtP3.CustomFormat = "dd-MMM-yyyy"
            End If
            If dtRd1.IsDBNull(13) = True Then
                dtL3.Checked = False
                dtL3.CustomFormat = " "
            Else
                dtL3.Value = dtRd1.GetDateTime(13)
                dtL3.CustomFormat = "dd-MMM-yyyy"
            End If
            txtCauseOfLeave.Text = Trim(dtRd1.GetString(14))
            txtRemark.Text = Trim(dtRd1.GetString(15))
            strUserCode = dtRd1.GetString(16)
            ' Shows the user who originally saved the certificate, not the current user. That
            ' stored code is written back on modify.
            strUserName = GetUserNameToCode(strUserCode)
            txtUser.Text = Trim(strUserName) + " (" + Trim(strUserCode) + ")"
            cmbTCForPart.Text = dtRd1.GetByte(17)
        Else
            ' No stored certificate means new mode with the current session, date and user.
            ' txtTCNo is left as it was, because SaveData assigns the real number.
            byteOperation = GC__ADDNEW 'new
            txtOperation.Text = "NEW"
            GroupBox3.Enabled = False
            cmbSessionCode.Text = G__CUR_SESSIONCODE
            txtSessionDescription.Text = G__CUR_SESSIONDESC
            dtDateOfIssue.Text = G__CUR_DATE
            strUserCode = G__CURRENT_UID
            strUserName = G__CURRENT_UNAME
            txtUser.Text = Trim(strUserName) + " (" + Trim(strUserCode) + ")"
        End If
        cmd1 = Nothing
        dtRd1 = Nothing
        MyConn1.Close()
    End Sub

    ''' <summary>
    ''' Date of birth in words for printing: the day and year through NumWordInt, with the
    ''' abbreviated month name between them. For 5 March 2001 the result is NumWordInt(5) + " Mar "
    ''' + NumWordInt(2001).
    ''' </summary>
    Private Function getStrDate(ByVal dtDate As Date) As String
        Dim MyDate As String
        MyDate = NumWordInt(dtDate.Day)
        MyDate = Trim(MyDate) + " " + Trim(Format(dtDate, "MMM"))
        MyDate = Trim(MyDate) + " " + Trim(NumWordInt(dtDate.Year))
        Return MyDate

    End Function

    ''' <summary>
    ''' Draws one certificate page over a background image. Every field's font, position, size and
    ''' alignment come from a ViewLayout entry of the "Transfer Certificate" view, and an entry with
    ''' a blank ViewName is left off the page. No more pages are requested, so one page is printed.
    ''' The local ViewLayout variables shadow form fields of the same names, so Me. is used to reach
    ''' the form's strings.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        '---Following is user defined code

        'declare and initialise
        Dim cmdFPicture As OleDb.OleDbCommand
        Dim dtRdFPicture As OleDb.OleDbDataReader
        Dim ViewName As String = "Transfer Certificate"
        Dim EnrollNo As New ViewLayout(ViewName, "Enrollment No.")
        Dim DateOfIssue As New ViewLayout(ViewName, "Date of Issue")
        Dim TCNo As New ViewLayout(ViewName, "TC No.")
        Dim RegNo As New ViewLayout(ViewName, "Registration No.")
        Dim StudentName As New ViewLayout(ViewName, "Student Name")
        Dim FatherName As New ViewLayout(ViewName, "Father Name")
        Dim PAddress1 As New ViewLayout(ViewName, "Permanent Addr. L1")
        Dim PAddress2 As New ViewLayout(ViewName, "Permanent Addr. L2")
        Dim LAddress1 As New ViewLayout(ViewName, "Local Addr. L1")
        Dim LAddress2 As New ViewLayout(ViewName, "Local Addr. L2")
        Dim ContactNo As New ViewLayout(ViewName, "Contact Numbers")
        Dim DOBInFig As New ViewLayout(ViewName, "DOB In Figure")
        Dim DOBInWords As New ViewLayout(ViewName, "DOB In Words")
        Dim LastSchool As New ViewLayout(ViewName, "Last Institution")
        Dim isTCSubmitted As New ViewLayout(ViewName, "Is TC Submited")
        Dim Course As New ViewLayout(ViewName, "Courses")
        Dim AdmissionDate As New ViewLayout(ViewName, "Date of Admission")
        Dim PromotionDate As New ViewLayout(ViewName, "Date of Promotion")
        Dim LeavingDate As New ViewLayout(ViewName, "Date of Leaving")
        Dim CouseOfLeaving As New ViewLayout(ViewName, "Couse of Leaving")
        Dim Remark As New ViewLayout(ViewName, "Remark")
        Dim Sign1 As New ViewLayout(ViewName, "Signature1")
        Dim Sign2 As New ViewLayout(ViewName, "Signature2")
        Dim Sign3 As New ViewLayout(ViewName, "Signature3")
        Dim Sign4 As New ViewLayout(ViewName, "Signature4")
        Dim MyConnForPicture = New OleDb.OleDbConnection

        MyConnForPicture.ConnectionString = ConString
        MyConnForPicture.Open()
        YCo_ordinate = e.MarginBounds.Top
        LeftMarg = e.MarginBounds.Left
        'Back Ground Print
        Try
            ' The background image is drawn at the margin's top-left at its own size, and a
            ' failure shows its message. The four signature images below ignore failures silently.
            cmdFPicture = New OleDb.OleDbCommand("Select Picture From P_UsedPicture Where PictureID='TC_Back'", MyConnForPicture)
            dtRdFPicture = cmdFPicture.ExecuteReader
            If dtRdFPicture.Read Then
                e.Graphics.DrawImage(GetImageFromRawdata(dtRdFPicture("Picture")), e.MarginBounds.Left, e.MarginBounds.Top)
            End If
        Catch exp As Exception
            MsgBox(exp.Message)
        End Try
        cmdFPicture = Nothing
        dtRdFPicture = Nothing
        Try
            If Trim(Sign1.ViewName) <> "" Then
                cmdFPicture = New OleDb.OleDbCommand("Select Picture From P_UsedPicture Where PictureID='Signature1'", MyConnForPicture)
                dtRdFPicture = cmdFPicture.ExecuteReader
                If dtRdFPicture.Read Then
                    ' Signature positions are offsets from the margin origin. Each image is scaled
                    ' to its layout width and height.
                    e.Graphics.DrawImage(GetImageFromRawdata(dtRdFPicture("Picture")), LeftMarg + Sign1.LeftPosition, YCo_ordinate + Sign1.TopPositon, Sign1.Width, Sign1.Height)
                End If
            End If
        Catch exp As Exception

        End Try
        cmdFPicture = Nothing
        dtRdFPicture = Nothing

        'Second Signature
        Try
            If Trim(Sign2.ViewName) <> "" Then
                cmdFPicture = New OleDb.OleDbCommand("Select Picture From P_UsedPicture Where PictureID='Signature2'", MyConnForPicture)
                dtRdFPicture = cmdFPicture.ExecuteReader
                If dtRdFPicture.Read Then
                    e.Graphics.DrawImage(GetImageFromRawdata(dtRdFPicture("Picture")), LeftMarg + Sign2.LeftPosition, YCo_ordinate + Sign2.TopPositon, Sign2.Width, Sign2.Height)
                End If
            End If
        Catch exp As Exception

        End Try
        cmdFPicture = Nothing
        dtRdFPicture = Nothing

        'Third Signature
        Try
            If Trim(Sign3.ViewName) <> "" Then
                cmdFPicture = New OleDb.OleDbCommand("Select Picture From P_UsedPicture Where PictureID='Signature3'", MyConnForPicture)
                dtRdFPicture = cmdFPicture.ExecuteReader
                If dtRdFPicture.Read Then
                    e.Graphics.DrawImage(GetImageFromRawdata(dtRdFPicture("Picture")), LeftMarg + Sign3.LeftPosition, YCo_ordinate + Sign3.TopPositon, Sign3.Width, Sign3.Height)
                End If
            End If
        Catch exp As Exception

        End Try
        cmdFPicture = Nothing
        dtRdFPicture = Nothing

        'Fourth Signature
        Try
            If Trim(Sign4.ViewName) <> "" Then
                cmdFPicture = New OleDb.OleDbCommand("Select Picture From P_UsedPicture Where PictureID='Signature4'", MyConnForPicture)
                dtRdFPicture = cmdFPicture.ExecuteReader
                If dtRdFPicture.Read Then
                    e.Graphics.DrawImage(GetImageFromRawdata(dtRdFPicture("Picture")), LeftMarg + Sign4.LeftPosition, YCo_ordinate + Sign4.TopPositon, Sign4.Width, Sign4.Height)
                End If
            End If
        Catch exp As Exception

        End Try
        cmdFPicture = Nothing
        dtRdFPicture = Nothing

        MyConnForPicture.Close()


        YCo_ordinate = e.MarginBounds.Top
        LeftMarg = e.MarginBounds.Left

        ' Field values come partly from screen controls and partly from the strings CollectDetails
        ' stored, so printing shows the most recently loaded student.
        If Trim(EnrollNo.ViewName) <> "" Then e.Graphics.DrawString(Trim(Me.EnrollNo), EnrollNo.fntFont, Brushes.Black, New RectangleF(LeftMarg + EnrollNo.LeftPosition, YCo_ordinate + EnrollNo.TopPositon, EnrollNo.Width, EnrollNo.Height), EnrollNo.Alignment)
        If Trim(DateOfIssue.ViewName) <> "" Then e.Graphics.DrawString(dtDateOfIssue.Text, DateOfIssue.fntFont, Brushes.Black, New RectangleF(LeftMarg + DateOfIssue.LeftPosition, YCo_ordinate + DateOfIssue.TopPositon, DateOfIssue.Width, DateOfIssue.Height), DateOfIssue.Alignment)
        ' The certificate number is printed as prefix and number joined with no separator.
        If Trim(TCNo.ViewName) <> "" Then e.Graphics.DrawString(Trim(txtTCNoPrefix.Text) + Trim(txtTCNo.Text), TCNo.fntFont, Brushes.Black, New RectangleF(LeftMarg + TCNo.LeftPosition, YCo_ordinate + TCNo.TopPositon, TCNo.Width, TCNo.Height), TCNo.Alignment)
        If Trim(RegNo.ViewName) <> "" Then e.Graphics.DrawString(txtRegNumber.Text, RegNo.fntFont, Brushes.Black, New RectangleF(LeftMarg + RegNo.LeftPosition, YCo_ordinate + RegNo.TopPositon, RegNo.Width, RegNo.Height), RegNo.Alignment)
        If Trim(StudentName.ViewName) <> "" Then e.Graphics.DrawString(UCase(txtStudentName.Text), StudentName.fntFont, Brushes.Black, New RectangleF(LeftMarg + StudentName.LeftPosition, YCo_ordinate + StudentName.TopPositon, StudentName.Width, StudentName.Height), StudentName.Alignment)
        If Trim(FatherName.ViewName) <> "" Then e.Graphics.DrawString(Trim(txtFatherName.Text), FatherName.fntFont, Brushes.Black, New RectangleF(LeftMarg + FatherName.LeftPosition, YCo_ordinate + FatherName.TopPositon, FatherName.Width, FatherName.Height), FatherName.Alignment)
        If Trim(PAddress1.ViewName) <> "" Then e.Graphics.DrawString(Trim(Me.PAddress1), PAddress1.fntFont, Brushes.Black, New RectangleF(LeftMarg + PAddress1.LeftPosition, YCo_ordinate + PAddress1.TopPositon, PAddress1.Width, PAddress1.Height), PAddress1.Alignment)
        If Trim(PAddress2.ViewName) <> "" Then e.Graphics.DrawString(Trim(Me.PAddress2), PAddress2.fntFont, Brushes.Black, New RectangleF(LeftMarg + PAddress2.LeftPosition, YCo_ordinate + PAddress2.TopPositon, PAddress2.Width, PAddress2.Height), PAddress2.Alignment)
        If Trim(LAddress1.ViewName) <> "" Then e.Graphics.DrawString(Trim(Me.LAddress1), LAddress1.fntFont, Brushes.Black, New RectangleF(LeftMarg + LAddress1.LeftPosition, YCo_ordinate + LAddress1.TopPositon, LAddress1.Width, LAddress1.Height), LAddress1.Alignment)
        If Trim(LAddress2.ViewName) <> "" Then e.Graphics.DrawString(Trim(Me.LAddress2), LAddress2.fntFont, Brushes.Black, New RectangleF(LeftMarg + LAddress2.LeftPosition, YCo_ordinate + LAddress2.TopPositon, LAddress2.Width, LAddress2.Height), LAddress2.Alignment)
        If Trim(ContactNo.ViewName) <> "" Then e.Graphics.DrawString(Trim(CellNos), ContactNo.fntFont, Brushes.Black, New RectangleF(LeftMarg + ContactNo.LeftPosition, YCo_ordinate + ContactNo.TopPositon, ContactNo.Width, ContactNo.Height), ContactNo.Alignment)
        If Trim(DOBInFig.ViewName) <> "" Then e.Graphics.DrawString(Format(dtDOB, "dd-MMM-yyyy"), DOBInFig.fntFont, Brushes.Black, New RectangleF(LeftMarg + DOBInFig.LeftPosition, YCo_ordinate + DOBInFig.TopPositon, DOBInFig.Width, DOBInFig.Height), DOBInFig.Alignment)
        If Trim(DOBInWords.ViewName) <> "" Then e.Graphics.DrawString(getStrDate(dtDOB), DOBInWords.fntFont, Brushes.Black, New RectangleF(LeftMarg + DOBInWords.LeftPosition, YCo_ordinate + DOBInWords.TopPositon, DOBInWords.Width, DOBInWords.Height), DOBInWords.Alignment)
        If Trim(LastSchool.ViewName) <> "" Then e.Graphics.DrawString(Trim(LastSchoolName), LastSchool.fntFont, Brushes.Black, New RectangleF(LeftMarg + LastSchool.LeftPosition, YCo_ordinate + LastSchool.TopPositon, LastSchool.Width, LastSchool.Height), LastSchool.Alignment)
        If Trim(isTCSubmitted.ViewName) <> "" Then e.Graphics.DrawString(Trim(TCSubmitted), isTCSubmitted.fntFont, Brushes.Black, New RectangleF(LeftMarg + isTCSubmitted.LeftPosition, YCo_ordinate + isTCSubmitted.TopPositon, isTCSubmitted.Width, isTCSubmitted.Height), isTCSubmitted.Alignment)
        If Trim(Remark.ViewName) <> "" Then e.Graphics.DrawString(Trim(txtRemark.Text), Remark.fntFont, Brushes.Black, New RectangleF(LeftMarg + Remark.LeftPosition, YCo_ordinate + Remark.TopPositon, Remark.Width, Remark.Height), Remark.Alignment)

        Dim lcPosition As Integer = 0
        If dtA1.Enabled = True Then
            If Trim(Course.ViewName) <> "" Then e.Graphics.DrawString(Trim(Me.Course) + "-I", Course.fntFont, Brushes.Black, New RectangleF(LeftMarg + Course.LeftPosition, YCo_ordinate + Course.TopPositon, Course.Width, Course.Height), Course.Alignment)
            If Trim(AdmissionDate.ViewName) <> "" Then e.Graphics.DrawString(dtA1.Text, AdmissionDate.fntFont, Brushes.Black, New RectangleF(LeftMarg + AdmissionDate.LeftPosition, YCo_ordinate + AdmissionDate.TopPositon, AdmissionDate.Width, AdmissionDate.Height), AdmissionDate.Alignment)
            If Trim(PromotionDate.ViewName) <> "" Then e.Graphics.DrawString(dtP1.Text, PromotionDate.fntFont, Brushes.Black, New RectangleF(LeftMarg + PromotionDate.LeftPosition, YCo_ordinate + PromotionDate.TopPositon, PromotionDate.Width, PromotionDate.Height), PromotionDate.Alignment)
            If Trim(LeavingDate.ViewName) <> "" Then e.Graphics.DrawString(dtL1.Text, LeavingDate.fntFont, Brushes.Black, New RectangleF(LeftMarg + LeavingDate.LeftPosition, YCo_ordinate + LeavingDate.TopPositon, LeavingDate.Width, LeavingDate.Height), LeavingDate.Alignment)

        End If
        lcPosition = lcPosition + lnSpace
        If dtA2.Enabled = True Then
            If Trim(Course.ViewName) <> "" Then e.Graphics.DrawString(Trim(Me.Course) + "-II", Course.fntFont, Brushes.Black, New RectangleF(LeftMarg + Course.LeftPosition, YCo_ordinate + Course.TopPositon + lcPosition, Course.Width, Course.Height), Course.Alignment)
            If Trim(AdmissionDate.ViewName) <> "" Then e.Graphics.DrawString(dtA2.Text, AdmissionDate.fntFont, Brushes.Black, New RectangleF(LeftMarg + AdmissionDate.LeftPosition, YCo_ordinate + AdmissionDate.TopPositon + lcPosition, AdmissionDate.Width, AdmissionDate.Height), AdmissionDate.Alignment)
            If Trim(PromotionDate.ViewName) <> "" Then e.Graphics.DrawString(dtP2.Text, PromotionDate.fntFont, Brushes.Black, New RectangleF(LeftMarg + PromotionDate.LeftPosition, YCo_ordinate + PromotionDate.TopPositon + lcPosition, PromotionDate.Width, PromotionDate.Height), PromotionDate.Alignment)
            If Trim(LeavingDate.ViewName) <> "" Then e.Graphics.DrawString(dtL2.Text, LeavingDate.fntFont, Brushes.Black, New RectangleF(LeftMarg + LeavingDate.LeftPosition, YCo_ordinate + LeavingDate.TopPositon + lcPosition, LeavingDate.Width, LeavingDate.Height), LeavingDate.Alignment)
        End If
        lcPosition = lcPosition + lnSpace
        If dtA3.Enabled = True Then
            If Trim(Course.ViewName) <> "" Then e.Graphics.DrawString(Trim(Me.Course) + "-III", Course.fntFont, Brushes.Black, New RectangleF(LeftMarg + Course.LeftPosition, YCo_ordinate + Course.TopPositon + lcPosition, Course.Width, Course.Height), Course.Alignment)
            If Trim(AdmissionDate.ViewName) <> "" Then e.Graphics.DrawString(dtA3.Text, AdmissionDate.fntFont, Brushes.Black, New RectangleF(LeftMarg + AdmissionDate.LeftPosition, YCo_ordinate + AdmissionDate.TopPositon + lcPosition, AdmissionDate.Width, AdmissionDate.Height), AdmissionDate.Alignment)
            If Trim(PromotionDate.ViewName) <> "" Then e.Graphics.DrawString(dtP3.Text, PromotionDate.fntFont, Brushes.Black, New RectangleF(LeftMarg + PromotionDate.LeftPosition, YCo_ordinate + PromotionDate.TopPositon + lcPosition, PromotionDate.Width, PromotionDate.Height), PromotionDate.Alignment)
            If Trim(LeavingDate.ViewName) <> "" Then e.Graphics.DrawString(dtL3.Text, LeavingDate.fntFont, Brushes.Black, New RectangleF(LeftMarg + LeavingDate.LeftPosition, YCo_ordinate + LeavingDate.TopPositon + lcPosition, LeavingDate.Width, LeavingDate.Height), LeavingDate.Alignment)
        End If

        ' Cause of leaving is printed on the line of the highest enabled part: +80 for part III,
        ' back to +40 for part II, and at the layout top for part I.
        If dtA3.Enabled = True Then
            If Trim(CouseOfLeaving.ViewName) <> "" Then e.Graphics.DrawString(Trim(txtCauseOfLeave.Text), CouseOfLeaving.fntFont, Brushes.Black, New RectangleF(LeftMarg + CouseOfLeaving.LeftPosition, YCo_ordinate + CouseOfLeaving.TopPositon + lcPosition, CouseOfLeaving.Width, CouseOfLeaving.Height), CouseOfLeaving.Alignment)
        ElseIf dtA2.Enabled = True Then
            If Trim(CouseOfLeaving.ViewName) <> "" Then
                lcPosition = lcPosition - lnSpace ' ONE LINE UP
                e.Graphics.DrawString(Trim(txtCauseOfLeave.Text), CouseOfLeaving.fntFont, Brushes.Black, New RectangleF(LeftMarg + CouseOfLeaving.LeftPosition, YCo_ordinate + CouseOfLeaving.TopPositon + lcPosition, CouseOfLeaving.Width, CouseOfLeaving.Height), CouseOfLeaving.Alignment)
            End If
        ElseIf dtA1.Enabled = True Then
            If Trim(CouseOfLeaving.ViewName) <> "" Then e.Graphics.DrawString(Trim(txtCauseOfLeave.Text), CouseOfLeaving.fntFont, Brushes.Black, New RectangleF(LeftMarg + CouseOfLeaving.LeftPosition, YCo_ordinate + CouseOfLeaving.TopPositon, CouseOfLeaving.Width, CouseOfLeaving.Height), CouseOfLeaving.Alignment)
        End If

    End Sub

    Private Sub cmdSaveRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveRec.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Enables the date rows for parts 1 up to the chosen part. Which rows are enabled decides what
    ''' SaveData validates and what PD_PrintPage prints, but disabled rows keep their values, and
    ''' SaveData still writes all nine according to Checked.
    ''' </summary>
    Private Sub cmbTCForPart_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTCForPart.SelectedValueChanged
        If Trim(cmbTCForPart.Text) = 1 Then
            dtA1.Enabled = True
            dtP1.Enabled = True
            dtL1.Enabled = True
            dtA2.Enabled = False
            dtP2.Enabled = False
            dtL2.Enabled = False
            dtA3.Enabled = False
            dtP3.Enabled = False
            dtL3.Enabled = False
        ElseIf Trim(cmbTCForPart.Text) = 2 Then
            dtA1.Enabled = True
            dtP1.Enabled = True
            dtL1.Enabled = True
            dtA2.Enabled = True
            dtP2.Enabled = True
            dtL2.Enabled = True
            dtA3.Enabled = False
            dtP3.Enabled = False
            dtL3.Enabled = False
        ElseIf Trim(cmbTCForPart.Text) = 3 Then
            dtA1.Enabled = True
            dtP1.Enabled = True
            dtL1.Enabled = True
            dtA2.Enabled = True
            dtP2.Enabled = True
            dtL2.Enabled = True
            dtA3.Enabled = True
            dtP3.Enabled = True
            dtL3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Shows dd-MMM-yyyy while the picker is checked and a single space when unchecked, so an
    ''' unchecked date appears and prints as blank. The eight handlers below follow the same pattern
    ''' for their own pickers.
    ''' </summary>
    Private Sub dtA1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtA1.ValueChanged
        If dtA1.Checked = True Then
            dtA1.CustomFormat = "dd-MMM-yyyy"
        Else
            dtA1.CustomFormat = " "
        End If
    End Sub

    Private Sub dtP1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtP1.ValueChanged
        If dtP1.Checked = True Then
            dtP1.CustomFormat = "dd-MMM-yyyy"
        Else
            dtP1.CustomFormat = " "
        End If
    End Sub

    Private Sub dtL1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtL1.ValueChanged
        If dtL1.Checked = True Then
            dtL1.CustomFormat = "dd-MMM-yyyy"
        Else
            dtL1.CustomFormat = " "
        End If
    End Sub

    Private Sub dtA2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtA2.ValueChanged
        If dtA2.Checked = True Then
            dtA2.CustomFormat = "dd-MMM-yyyy"
        Else
            dtA2.CustomFormat = " "
        End If
    End Sub

    Private Sub dtP2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtP2.ValueChanged
        If dtP2.Checked = True Then
            dtP2.CustomFormat = "dd-MMM-yyyy"
        Else
            dtP2.CustomFormat = " "
        End If
    End Sub

    Private Sub dtL2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtL2.ValueChanged
        If dtL2.Checked = True Then
            dtL2.CustomFormat = "dd-MMM-yyyy"
        Else
            dtL2.CustomFormat = " "
        End If
    End Sub

    Private Sub dtA3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtA3.ValueChanged
        If dtA3.Checked = True Then
            dtA3.CustomFormat = "dd-MMM-yyyy"
        Else
            dtA3.CustomFormat = " "
        End If
    End Sub

    Private Sub dtP3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtP3.ValueChanged
        If dtP3.Checked = True Then
            dtP3.CustomFormat = "dd-MMM-yyyy"
        Else
            dtP3.CustomFormat = " "
        End If
    End Sub

    Private Sub dtL3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtL3.ValueChanged
        If dtL3.Checked = True Then
            dtL3.CustomFormat = "dd-MMM-yyyy"
        Else
            dtL3.CustomFormat = " "
        End If
    End Sub

    ''' <summary>
    ''' Runs before each preview or print, and it prints nothing itself. It prepares formatting and
    ''' reads the "Gaps Between Parts" print setting for transfer certificates into lnSpace, which
    ''' PD_PrintPage needs for the part rows.
    ''' </summary>
    Private Sub PrintReport()
        'declare and initialise for printing
        IsReportHeader = True
        IsPageHeader = True
        IsReportFooter = False
        IsPageFooter = False

        sf.FormatFlags = StringFormatFlags.LineLimit
        sf.Trimming = StringTrimming.Word
        LeftAline.Alignment = StringAlignment.Near
        CenterAline.Alignment = StringAlignment.Center
        RightAline.Alignment = StringAlignment.Far
        'end of Declaration and initialisation
        Dim sVal As String = GetPrintSetupEnvironment("Gaps Between Parts", "Transfer Certificate")
        ' A blank setting gives 40. "25" gives 25, and text with no leading digits gives 0, which
        ' draws all three part rows on the same line.
        If Trim(sVal) = "" Then lnSpace = 40 Else lnSpace = CInt(Val(sVal))
    End Sub

    Private Sub cmdPageSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPageSetting.Click
        ' The page setup, preview and print buttons all use the same "TransferCirt" key with the
        ' same PrintDocument.
        Dim PrinterSettings As New IntactPrinterSetup("TransferCirt", Me.PD)
        PrinterSettings.ShowPageSetupDialog()
    End Sub

    ''' <summary>
    ''' Preview needs print permission and a loaded student, since a blank name means nothing valid
    ''' is on screen. PrintReport must run before the dialog so lnSpace is set.
    ''' </summary>
    Private Sub cmdPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintPreview.Click
        If Perm.Print <> "Y" Then
            MsgBox("You are not authorised to print Transfer Certificate.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Trim(txtStudentName.Text) = "" Then Exit Sub
        PrintReport()
        Dim PrinterSettings As New IntactPrinterSetup("TransferCirt", Me.PD)
        PrinterSettings.ShowPrintPreviewDialog()
    End Sub

    ''' <summary>
    ''' Same rules as preview, but opens the print dialog instead.
    ''' </summary>
    Private Sub cmdPrintReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintReport.Click
        If Perm.Print <> "Y" Then
            MsgBox("You are not authorised to print Transfer Certificate.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Trim(txtStudentName.Text) = "" Then Exit Sub
        PrintReport()
        Dim PrinterSettings As New IntactPrinterSetup("TransferCirt", Me.PD)
        PrinterSettings.ShowPrintDialog()
    End Sub

    ''' <summary>
    ''' Returns the marks-sheet date for a registration and part, and that date fills both the
    ''' promotion and the leaving picker. With several rows the last one read wins. With none,
    ''' today's date is returned, for example for a part with no marks sheet yet.
    ''' </summary>
    Private Function getPromotionDate(ByVal RegNo As Long, ByVal PartSeqNo As Byte) As Date
        Dim cmd1 As OleDb.OleDbCommand
        Dim dtRd1 As OleDb.OleDbDataReader
        Dim MyDate As Date
        Dim MyConn1 = New OleDb.OleDbConnection
        MyConn1.ConnectionString = ConString
        MyConn1.Open()
        MyDate = G__CUR_DATE
        ' Both values are placed into the SQL text directly, so RegNo and PartSeqNo must be
        ' numeric, as their Long and Byte types ensure.
        cmd1 = New OleDb.OleDbCommand("Select MarksSheetDate From P_MarksSheetInfo Where Registration_No=" & RegNo & " And Part_Seq_No=" & PartSeqNo & " ", MyConn1)
        dtRd1 = cmd1.ExecuteReader
        While dtRd1.Read = True
            MyDate = dtRd1.GetDateTime(0)
        End While
        cmd1 = Nothing
        dtRd1 = Nothing
        MyConn1.Close()
        Return MyDate
    End Function

End Class
