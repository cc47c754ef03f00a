' Records the submission of an admission form held in P_FormSale for the current session. Choosing
' a form type caches its code, prefix and interview flag. Leaving the form number field then calls
' ShowVoucher, which loads the row and picks NEW, MODIFY or DISPLAY mode. SaveData checks
' permissions and inputs, asks for confirmation, updates the row in one transaction and prints a
' slip for new submissions, then closes the screen and calls ShowFormSubmission. Printing runs
' through the PD PrintPage handler, which draws one slip or two stacked copies depending on
' prnMod.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Public Class frmFormSubmission
    ''' <summary>
    ''' Current mode, compared against GC__ADDNEW, GC__MODIFY, GC__DELETE and GC__DISPLAY. It is
    ''' public and Load reads it, so it is expected to hold a value before the form is shown.
    ''' ShowVoucher, the Ctrl+D handler and SaveData change it afterwards.
    ''' </summary>
    Public byteOperation As Byte

#Region "Variables"
    ''' <summary>
    ''' Permission flags for this screen. SaveData, ShowVoucher and PrintVoucher compare its
    ''' Display, AddNew, Modify, Delete, Print and PrintDuplicate members against "Y" and refuse the
    ''' action otherwise.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(620)
    Dim CreateTimeStamp As Date
    ''' <summary>
    ''' Course of the loaded form, taken from P_FormSale in ShowVoucher. SetExamDates,
    ''' SetNewRollNumber and the roll number clash check in SaveData all filter by it, so they must
    ''' run after ShowVoucher has found a row.
    ''' </summary>
    Dim strCourseCode As String
    Dim bytePartSeqNo As Byte
    ''' <summary>
    ''' Set once in Load from the current session and concatenated as a number into every P_FormSale
    ''' query and update.
    ''' </summary>
    Dim byteSessionCode As Byte
    ''' <summary>
    ''' Shown in txtUser and written to SubmitedByUserCode. In MODIFY mode ShowVoucher replaces it
    ''' with the stored submitter, so re-saving keeps the original submitter.
    ''' </summary>
    Dim strUserCode As String, strUserName As String
    ''' <summary>
    ''' Fixed in Load. It appears in both the lookup and the updates, so only rows with this V_Type
    ''' are read or changed.
    ''' </summary>
    Dim byteV_TYPE As Byte
    Dim lngNewVNo As Long
    ''' <summary>
    ''' Code and number prefix of the selected form type from P_FormType. strIsInterviewApplicable
    ''' starts as that type's InterviewApplicable and is replaced by the row's own value when
    ''' ShowVoucher loads a submitted form.
    ''' </summary>
    Dim strFormTypeCode As String, strIsInterviewApplicable As String, strFormNoPrefix As String
    Dim byteFlag As Byte
    ''' <summary>
    ''' Test and counseling settings shared by ShowVoucher, SetExamDates, setTestDatePan, SaveData
    ''' and both print routines. A flag counts as on only when its trimmed value is "Y". NoOfMinuts
    ''' is the test length that is added to dtTest for the printed end time.
    ''' </summary>
    Dim IsCounseling As String, dtCounseling As Date, IsTest As String, dtTest As Date, NoOfMinuts As Int16

    'For Printing
    Dim Page As Long
    Dim intRow As Single
    Dim MyFont As Font
    Dim IsReportHeader As Boolean
    Dim IsPageHeader As Boolean
    Dim IsReportFooter As Boolean
    Dim IsPageFooter As Boolean

    Dim LineNo As Single
    Dim LinePerPage As Single
    ''' <summary>
    ''' Vertical pen position on the page. Each printed row adds the current font's height, so
    ''' changing a font size moves every later row.
    ''' </summary>
    Dim YCo_ordinate As Single
    Dim LeftMarg As Single
    Dim RightMarg As Single
    Dim HeightOfNextLine As Single
    Dim RightAline As New StringFormat
    ''' <summary>
    ''' Which copy PD_prnMod2 draws next: 1 for the top copy, 2 for the lower copy. PrintVoucher
    ''' sets it to 1 before printing, and PD_prnMod2 leaves it at 1 when done.
    ''' </summary>
    Dim Section As Byte  ' For prnMod2

    ''' <summary>
    ''' Print layout chosen in Load: 2 when the VoucherPrintOn cookie is "Ledger", otherwise 1. It
    ''' selects the dialog source name, the environment keys for margins and page length, and the
    ''' PrintPage routine.
    ''' </summary>
    Dim prnMod As Byte

#End Region

    ''' <summary>
    ''' Prepares the screen. It attaches the form to MDIParent1, picks the print layout and voucher
    ''' date from globals, and shows the current user and session. It then fills the category, form
    ''' type and previous-school lists over one connection, which is closed at the end.
    ''' </summary>
    Private Sub frmFormSubmission_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim MyConnection As Object, cmd As OleDbCommand
        Dim Reader As OleDbDataReader
        MyConnection = New OleDbConnection
        MyConnection.ConnectionString = ConString
        MyConnection.Open()
        Me.MdiParent = My.Forms.MDIParent1
        byteV_TYPE = 111

        ' Trim ignores padding around the cookie value. Any value other than "Ledger" selects the
        ' single-slip layout.
        If Trim(GetCoockie("VoucherPrintOn")) = "Ledger" Then
            prnMod = 2
        Else
            prnMod = 1
        End If

        dtVoucherDate.Text = G__CUR_DATE
        ' Under the SameAsCurDate policy the user cannot edit the submission date. ShowVoucher may
        ' still replace it with a stored submission date.
        If Trim(G__VOUCHER_DATE_POLICY) = "SameAsCurDate" Then
            dtVoucherDate.Enabled = False
        End If

        strUserCode = G__CURRENT_UID
        strUserName = G__CURRENT_UNAME
        txtUser.Text = Trim(strUserName) & " (" & Trim(strUserCode) & ")"
        lblSession.Text = G__CUR_SESSIONDESC
        byteSessionCode = G__CUR_SESSIONCODE
        ' Only ADDNEW sets the mode text here; other modes leave txtOperation unchanged until
        ' ShowVoucher decides the mode.
        If byteOperation = GC__ADDNEW Then txtOperation.Text = "NEW"


        'Course Category
        cmd = New OleDbCommand("Select Distinct CategoryName From P_Category Where Active='Y'", MyConnection)
        ' Categories come from active P_Category rows, and Distinct makes each name appear once in
        ' the list.
        Reader = cmd.ExecuteReader
        While Reader.Read
            cmbCategory.Items.Add(Trim(Reader.GetString(0)))
        End While

        cmd = Nothing

        'Particular
        cmd = New OleDbCommand("Select FormTypeDesc From P_FormType Where Active='Y'", MyConnection)
        Reader = cmd.ExecuteReader
        cmbFormType.Items.Clear()
        While Reader.Read
            cmbFormType.Items.Add(Trim(Reader.GetString(0)))
        End While

        cmd = Nothing : Reader = Nothing

        'PreSchool_H
        cmd = New OleDbCommand("Select Distinct PreSchool_H From P_FormSale Order By PreSchool_H", MyConnection)
        ' The three previous-school lists are built, sorted, from values already stored in
        ' P_FormSale. A new school name typed by the user appears in these lists only after a form
        ' holding it has been saved.
        Reader = cmd.ExecuteReader
        cmbPreSchool_H.Items.Clear()
        While Reader.Read
            cmbPreSchool_H.Items.Add(Trim(Reader.GetString(0)))
        End While

        cmd = Nothing : Reader = Nothing

        'PreSchool_I
        cmd = New OleDbCommand("Select Distinct PreSchool_I From P_FormSale Order By PreSchool_I", MyConnection)
        Reader = cmd.ExecuteReader
        cmbPreSchool_I.Items.Clear()
        While Reader.Read
            cmbPreSchool_I.Items.Add(Trim(Reader.GetString(0)))
        End While

        cmd = Nothing : Reader = Nothing

        'PreSchool_G
        cmd = New OleDbCommand("Select Distinct PreSchool_G From P_FormSale Order By PreSchool_G", MyConnection)
        Reader = cmd.ExecuteReader
        cmbPreSchool_G.Items.Clear()
        While Reader.Read
            cmbPreSchool_G.Items.Add(Trim(Reader.GetString(0)))
        End While

        cmd = Nothing : Reader = Nothing

        ' Focus starts on the form type because ShowVoucher filters by strFormTypeCode, which is
        ' set when a form type is selected.
        cmbFormType.Focus()
        MyConnection.Close()
    End Sub
    ''' <summary>
    ''' Proposes the next roll number for the loaded course in the current session: the highest
    ''' stored RollNo plus one, so a maximum of 57 gives 58. The value is only placed in txtRollNo;
    ''' SaveData checks it for clashes again before writing.
    ''' </summary>
    Private Sub SetNewRollNumber()
        Dim MyConnection As Object, cmd As OleDbCommand
        Dim Reader As OleDbDataReader, NewRollNumber As Long

        MyConnection = New OleDbConnection
        MyConnection.ConnectionString = ConString
        MyConnection.Open()

        'Is Max Roll Number
        cmd = New OleDbCommand("Select Max(RollNo) From P_FormSale Where SessionCode=" & byteSessionCode & " And CourseCode=?", MyConnection)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strCourseCode)))
        ' Max over no matching rows returns a database null, whose text is empty, so the first
        ' roll number for a course becomes 1.
        If cmd.ExecuteScalar.ToString = "" Then
            NewRollNumber = 0
        Else
            NewRollNumber = cmd.ExecuteScalar
        End If
        NewRollNumber = NewRollNumber + 1

        txtRollNo.Text = NewRollNumber

        cmd = Nothing : cmd = Nothing : Reader = Nothing
        MyConnection.Close()
    End Sub

    ''' <summary>
    ''' Form-level key handling. Escape closes the screen, and Enter acts like Tab except on
    ''' cmbPreSchool_G, whose own handler saves on Enter instead.
    ''' </summary>
    Private Sub frmFormSubmission_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim intTempKeyCode As Short
        intTempKeyCode = Asc(e.KeyChar)
        If intTempKeyCode = Keys.Escape Then     'ESCAPE
            ExitPoint()
        ElseIf intTempKeyCode = Keys.Enter And ActiveControl.Name <> cmbPreSchool_G.Name Then   'RETURN
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(intTempKeyCode)
        If intTempKeyCode = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmFormSubmission_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim intTempKeyCode As Short, intTempShiftCode As Short

        intTempKeyCode = e.KeyCode
        ' Modifier keys live in the high word of KeyData, so dividing by 65536 leaves Shift=1,
        ' Control=2 and Alt=4. A value of 2 therefore means Control alone: Ctrl+S gives KeyData
        ' &H20053 and a quotient of 2.
        intTempShiftCode = e.KeyData \ 65536

        ' Ctrl+S saves unless the record is in DISPLAY mode. Ctrl+D, only in MODIFY, sets DELETE
        ' before calling SaveData, so the delete permission check and the delete branch apply.
        If intTempKeyCode = Keys.S And intTempShiftCode = 2 And byteOperation <> GC__DISPLAY Then 'S=Save
            SaveData()
        ElseIf intTempKeyCode = Keys.D And intTempShiftCode = 2 And byteOperation = GC__MODIFY Then
            'D=Delete
            byteOperation = GC__DELETE
            txtOperation.Text = "DELETE"
            SaveData()
            ' SaveData closes this form after it attempts a write. If the form is still alive and
            ' still in DELETE, the delete was refused, failed a check or was declined, so the mode
            ' goes back to MODIFY.
            If Not Me.IsDisposed AndAlso byteOperation = GC__DELETE Then
                byteOperation = GC__MODIFY : txtOperation.Text = "MODIFY"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter on the last entry field saves directly instead of moving on, which matches the
    ''' exclusion in the form-level KeyPress handler.
    ''' </summary>
    Private Sub cmbPreSchool_G_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbPreSchool_G.KeyPress
        Dim intTempKeyCode As Short
        intTempKeyCode = Asc(e.KeyChar)
        If intTempKeyCode = Keys.Enter Then
            SaveData()
        End If
    End Sub

    ''' <summary>
    ''' Once both form type and number are filled, loads the form and then decides whether a roll
    ''' number applies. It applies only when the interview flag and the test flag are both "Y". The
    ''' enabled state of txtRollNo is what SaveData later uses to decide whether to require and
    ''' check a roll number.
    ''' </summary>
    Private Sub txtFormNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFormNumber.LostFocus
        'Admission
        If Trim(cmbFormType.Text) <> "" And Trim(txtFormNumber.Text) <> "" Then
            ShowVoucher(cmbFormType.Text, CLng(txtFormNumber.Text))
            ' ShowVoucher may have changed byteOperation, so this test sees the mode of the loaded
            ' form, not the mode the screen opened with.
            If byteOperation = GC__ADDNEW Then
                If Trim(strIsInterviewApplicable) = "Y" And Trim(IsTest) = "Y" Then
                    SetNewRollNumber()
                    txtRollNo.Enabled = True
                Else
                    ' Clearing the text makes a new non-test submission save with RollNo 0.
                    txtRollNo.Text = "" : txtRollNo.Enabled = False
                End If
            Else
                If Trim(strIsInterviewApplicable) = "Y" And Trim(IsTest) = "Y" Then
                    txtRollNo.Enabled = True
                Else
                    txtRollNo.Enabled = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads the form when the type is changed after a number was already entered, so the screen
    ''' follows the newly chosen type.
    ''' </summary>
    Private Sub cmbFormType_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFormType.LostFocus
        If Trim(cmbFormType.Text) <> "" And Trim(txtFormNumber.Text) <> "" Then
            ShowVoucher(cmbFormType.Text, CLng(txtFormNumber.Text))
        End If
    End Sub

    ''' <summary>
    ''' Looks up the chosen form type by its description and caches its code, number prefix and
    ''' interview flag. ShowVoucher filters by the cached code, so this must run before a form is
    ''' loaded. If no row matches, the previous values remain.
    ''' </summary>
    Private Sub cmbFormType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFormType.SelectedValueChanged
        Dim MyConnection As Object, cmd As OleDbCommand
        Dim Reader As OleDbDataReader

        MyConnection = New OleDbConnection
        MyConnection.ConnectionString = ConString
        MyConnection.Open()

        If Trim(cmbFormType.Text) <> "" Then
            cmd = New OleDbCommand("Select FormTypeCode,FormNoPrefix,Price,InterviewApplicable From P_FormType Where FormTypeDesc=?", MyConnection)
            cmd.Parameters.Add(New OleDbParameter("@FormTypeDesc", Trim(cmbFormType.Text)))
            Reader = cmd.ExecuteReader

            If Reader.Read = True Then
                strFormTypeCode = Trim(Reader.GetString(0))
                strFormNoPrefix = Trim(Reader.GetString(1))
                ' Reader ordinals follow the select list: 0 is the code, 1 the prefix and 3 the
                ' interview flag.
                strIsInterviewApplicable = Trim(Reader.GetString(3))
                lblFormNoPrefix.Text = Trim(strFormNoPrefix)
            End If
        End If
        cmd = Nothing : Reader = Nothing
        MyConnection.Close()
    End Sub

    ''' <summary>
    ''' Each typed key goes through GetDigit in Mode.Unsignedint. A code that comes back as zero is
    ''' suppressed through Handled; otherwise the returned code replaces the typed character.
    ''' </summary>
    Private Sub txtFormNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFormNumber.KeyPress
        Dim intTempKeyCode As Short
        intTempKeyCode = Asc(e.KeyChar)
        GetDigit(txtFormNumber.Text, intTempKeyCode, Mode.Unsignedint)
        e.KeyChar = Chr(intTempKeyCode)
        If intTempKeyCode = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtRollNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRollNo.KeyPress
        Dim intTempKeyCode As Short
        intTempKeyCode = Asc(e.KeyChar)
        GetDigit(txtRollNo.Text, intTempKeyCode, Mode.Unsignedint)
        e.KeyChar = Chr(intTempKeyCode)
        If intTempKeyCode = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The marks fields use Mode.UnsignedFloat rather than Mode.Unsignedint. SaveData sends their
    ''' text as the MarksPer values, and ShowVoucher reads them back with GetDouble.
    ''' </summary>
    Private Sub txtMarks_H_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMarks_H.KeyPress
        Dim intTempKeyCode As Short
        intTempKeyCode = Asc(e.KeyChar)
        GetDigit(txtMarks_H.Text, intTempKeyCode, Mode.UnsignedFloat)
        e.KeyChar = Chr(intTempKeyCode)
        If intTempKeyCode = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtMarks_I_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMarks_I.KeyPress
        Dim intTempKeyCode As Short
        intTempKeyCode = Asc(e.KeyChar)
        GetDigit(txtMarks_I.Text, intTempKeyCode, Mode.UnsignedFloat)
        e.KeyChar = Chr(intTempKeyCode)
        If intTempKeyCode = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtMarks_G_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMarks_G.KeyPress
        Dim intTempKeyCode As Short
        intTempKeyCode = Asc(e.KeyChar)
        GetDigit(txtMarks_G.Text, intTempKeyCode, Mode.UnsignedFloat)
        e.KeyChar = Chr(intTempKeyCode)
        If intTempKeyCode = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Loads the open (Flag 'O') P_FormSale row for the session, the cached form type code, the
    ''' form number and V_Type, then chooses the mode. A row already marked FormSubmitted 'Y' opens
    ''' in MODIFY with its stored values. Any other row opens in NEW with blank entry fields and the
    ''' course's current test settings. If no row matches, only the name fields are cleared, which
    ''' makes SaveData reject the save as a wrong form number.
    ''' </summary>
    Private Sub ShowVoucher(ByVal FormType As String, ByVal FormNo As Long)
        Dim MyConnection As Object, cmd As OleDbCommand
        Dim Reader As OleDbDataReader
        MyConnection = New OleDbConnection
        MyConnection.ConnectionString = ConString
        MyConnection.Open()

        ' The reader ordinals below follow this column list, from 0 FormNoPrefix to 25 DOB, so a
        ' column added or moved here must be matched in every GetXxx call.
        cmd = New OleDbCommand("Select FormNoPrefix,Form_No,CourseCode,Part_Seq_No,CandidateName,FatherName,FormSubmitted,SubmitedByUserCode,SubmissionDate,InterviewApplicable,IsCounseling,CounselingDate,IsTestExam,TestExamDate,NoOfMinutes,MarksPer_H,PreSchool_H,MarksPer_I,PreSchool_I,MarksPer_G,PreSchool_G,RollNo,Gender,Category,MotherName,DOB From P_FormSale Where SessionCode=" & byteSessionCode & " And FormTypeCode=? And Form_No=" & FormNo & " And V_Type=" & byteV_TYPE & " And Flag='O'", MyConnection)
        cmd.Parameters.Add(New OleDbParameter("@FormTypeCode", Trim(strFormTypeCode)))
        Reader = cmd.ExecuteReader
        If Reader.Read = True Then
            ' The course code is captured before the mode branch because SetExamDates, called in
            ' the NEW branch, filters by it.
            strCourseCode = Reader.GetString(2)
            txtMotherName.Text = Trim(Reader.GetString(24))
            dtDOB.Value = Reader.GetDateTime(25)

            If Trim(Reader.GetString(6)) = "Y" Then    'UpDate
                ' Opening a submitted form needs Display permission. Without it the method leaves
                ' before the mode changes, although the course code, mother's name and date of
                ' birth have already been filled.
                If Perm.Display <> "Y" Then
                    MsgBox("You are not authorised to display the voucher.", vbInformation)
                    cmd = Nothing : Reader = Nothing
                    MyConnection.Close()
                    Exit Sub
                End If
                byteOperation = GC__MODIFY
                txtOperation.Text = "MODIFY"
                dtVoucherDate.Text = Reader.GetDateTime(8)
                ' In MODIFY the submitter stays the user who first saved. The test and counseling
                ' settings come from the row, not from the course, so a later change to the course
                ' setting does not alter an existing submission when it is re-saved.
                strUserCode = Reader.GetString(7)
                strUserName = GetUserNameToCode(strUserCode)
                txtUser.Text = Trim(strUserName) & " (" & Trim(strUserCode) & ")"

                strIsInterviewApplicable = Reader.GetString(9)
                IsCounseling = Reader.GetString(10)
                dtCounseling = Reader.GetDateTime(11)
                IsTest = Reader.GetString(12)
                dtTest = Reader.GetDateTime(13)
                NoOfMinuts = Reader.GetInt16(14)

                txtMarks_H.Text = Reader.GetDouble(15)
                cmbPreSchool_H.Text = Reader.GetString(16)
                txtMarks_I.Text = Reader.GetDouble(17)
                cmbPreSchool_I.Text = Reader.GetString(18)
                txtMarks_G.Text = Reader.GetDouble(19)
                cmbPreSchool_G.Text = Reader.GetString(20)
                ' A stored RollNo of 0 means no roll number and is shown as an empty box; SaveData
                ' turns an empty box back into 0.
                txtRollNo.Text = IIf(Reader.GetInt64(21) = 0, "", Reader.GetInt64(21))
                cmbGender.Text = Trim(Reader.GetString(22))
                cmbCategory.Text = Trim(Reader.GetString(23))
            Else    'Add New
                byteOperation = GC__ADDNEW
                txtOperation.Text = "NEW"
                dtVoucherDate.Text = G__CUR_DATE
                strUserCode = G__CURRENT_UID
                strUserName = GetUserNameToCode(strUserCode)
                txtUser.Text = Trim(strUserName) & " (" & Trim(strUserCode) & ")"

                txtMarks_H.Text = ""
                cmbPreSchool_H.Text = ""
                txtMarks_I.Text = ""
                cmbPreSchool_I.Text = ""
                txtMarks_G.Text = ""
                cmbPreSchool_G.Text = ""
                ' New submissions take their counseling and test flags, dates and duration from
                ' the course's P_TestCounselingSetting row.
                SetExamDates()
            End If
            lblFormNoPrefix.Text = Trim(Reader.GetString(0))
            ' The course text is the course description followed by the part name, both resolved
            ' from CourseCode and Part_Seq_No.
            txtCourseDescription.Text = Trim(GetCourseDescToCourseCode(Reader.GetString(2))) & " " & Trim(GetPart(Reader.GetString(2), Reader.GetByte(3)))
            txtName.Text = Reader.GetString(4)
            txtFatherName.Text = Reader.GetString(5)

            ' Switches to read-only DISPLAY when the stored submission date is on or before the
            ' admin lock date, or when a submitted form belongs to another user. SaveData then
            ' returns without writing.
            If Reader.GetDateTime(8) <= G__ADMIN_LOCK_DATE Or (byteOperation = GC__MODIFY And Trim(G__CURRENT_UID) <> Trim(Reader.GetString(7))) Then
                byteOperation = GC__DISPLAY : txtOperation.Text = "DISPLAY"
            End If
            ' The pickers are refreshed last, so they show the values chosen by whichever branch
            ' ran.
            setTestDatePan()
        Else
            txtName.Text = "" : txtFatherName.Text = ""
            cmd = Nothing : Reader = Nothing
            MyConnection.Close()
            Exit Sub
        End If
        cmd = Nothing : Reader = Nothing
        MyConnection.Close()
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the counseling and test settings for strCourseCode into the shared fields without
    ''' touching the pickers; setTestDatePan must be called to show them. It is called from
    ''' ShowVoucher for new forms and again in SaveData just before new submissions are validated.
    ''' </summary>
    Private Sub SetExamDates()
        Dim MyConnection As Object, cmd As OleDbCommand
        Dim Reader As OleDbDataReader
        MyConnection = New OleDbConnection
        MyConnection.ConnectionString = ConString
        MyConnection.Open()

        cmd = New OleDbCommand("Select IsCounseling,CounselingDate,IsTestExam,TestExamDate,NoOfMinutes From P_TestCounselingSetting Where CourseCode=?", MyConnection)
        cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strCourseCode)))
        Reader = cmd.ExecuteReader

        If Reader.Read = True Then
            IsCounseling = Reader.GetString(0)
            dtCounseling = Reader.GetDateTime(1)
            IsTest = Reader.GetString(2)
            dtTest = Reader.GetDateTime(3)
            NoOfMinuts = Reader.GetInt16(4)
        Else
            ' With no setting row, both events are off, their dates default to now and the
            ' duration to 0 minutes. Neither is then printed, and txtFormNumber_LostFocus leaves
            ' the roll number field disabled.
            IsCounseling = "N" : dtCounseling = Date.Now
            IsTest = "N" : dtTest = Date.Now : NoOfMinuts = 0
        End If
        MyConnection.Close()
    End Sub

    ''' <summary>
    ''' Shows the cached dates in the two pickers and enables each picker only when its flag is "Y".
    ''' SaveData later copies the picker values back, so an enabled picker is where the user changes
    ''' that date.
    ''' </summary>
    Private Sub setTestDatePan()
        dtCounselingDate.Value = dtCounseling
        If Trim(IsCounseling) = "Y" Then
            dtCounselingDate.Enabled = True
        Else
            dtCounselingDate.Enabled = False
        End If

        dtTestExam.Value = dtTest
        If Trim(IsTest) = "Y" Then
            dtTestExam.Enabled = True
        Else
            dtTestExam.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Save path shared by Ctrl+S, the Save button, Enter on cmbPreSchool_G and Ctrl+D. The steps
    ''' run in a fixed order: permission for the current mode, DISPLAY exit, field checks, date
    ''' checks for new forms, roll number clash check, confirmation, admin lock check, then one
    ''' transaction that updates the P_FormSale row. The connection is opened after the permission
    ''' checks and closed on each early exit.
    ''' </summary>
    Private Sub SaveData()
        ' Permission checks come first and need no database. A mode other than ADDNEW, MODIFY or
        ' DELETE passes all three.
        If Perm.AddNew <> "Y" And byteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new voucher.", vbInformation)
            Exit Sub
        End If
        If Perm.Modify <> "Y" And byteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify voucher.", vbInformation)
            Exit Sub
        End If
        If Perm.Delete <> "Y" And byteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete voucher.", vbInformation)
            Exit Sub
        End If

        Dim MyConnection As Object, cmd As OleDbCommand
        Dim Reader As OleDbDataReader
        MyConnection = New OleDbConnection
        MyConnection.ConnectionString = ConString
        MyConnection.Open()
        ' DISPLAY mode, which ShowVoucher sets for locked submissions or those saved by another
        ' user, leaves without saving or any message.
        If byteOperation = GC__DISPLAY Then MyConnection.Close() : Exit Sub

        If Trim(cmbFormType.Text) = "" Then
            MsgBox("Form Type Should Not Be Blank.", vbCritical)
            cmbFormType.Focus()
            MyConnection.Close()
            Exit Sub
        End If

        If Trim(txtFormNumber.Text) = "" Then
            MsgBox("Form Number Should Not Be Blank.", vbCritical)
            cmbFormType.Focus()
            MyConnection.Close()
            Exit Sub
        End If

        ' txtName is filled only when ShowVoucher finds the form, so an empty name means the type
        ' and number matched no open form.
        If Trim(txtName.Text) = "" Then
            MsgBox("Wrong Form Number.", vbCritical)
            txtFormNumber.Focus()
            MyConnection.Close()
            Exit Sub
        End If

        If Trim(cmbGender.Text) = "" Then
            MsgBox("Gender Should Not Be Blank.", vbCritical)
            cmbGender.Focus()
            MyConnection.Close()
            Exit Sub
        End If

        If Trim(cmbCategory.Text) = "" Then
            MsgBox("Category Should Not Be Blank.", vbCritical)
            cmbCategory.Focus()
            MyConnection.Close()
            Exit Sub
        End If

        ' The birth year must be at least two calendar years back: with a current year Y, a birth
        ' year of Y-1 or Y is rejected and Y-2 is accepted.
        If dtDOB.Value.Year > G__CUR_DATE.Year - 1 Then
            MsgBox("Wrong Date of Birth.", vbCritical)
            dtDOB.Focus()
            MyConnection.Close()
            Exit Sub
        End If

        If byteOperation = GC__ADDNEW Then
            ' Settings are reloaded from the course just before the checks, so the flags tested
            ' are the course's current ones. The dates tested are the picker values, which the
            ' user may have edited.
            SetExamDates()

            If Trim(strIsInterviewApplicable) = "Y" Then
                ' These checks apply only when the form type requires an interview. A picker date
                ' earlier than the submission date is refused; an equal one is allowed.
                If Trim(IsCounseling) = "Y" AndAlso dtCounselingDate.Value < dtVoucherDate.Value Then
                    MsgBox("Counseling Date Should Be Later Than Submission Date.", vbCritical)
                    MyConnection.Close()
                    Exit Sub
                End If

                If Trim(IsTest) = "Y" AndAlso dtTestExam.Value < dtVoucherDate.Value Then
                    MsgBox("Test Exam. Date Should Be Later Than Submission Date.", vbCritical)
                    MyConnection.Close()
                    Exit Sub
                End If
            End If
        End If
        ' The roll number is required and checked only when its field is enabled, which
        ' txtFormNumber_LostFocus does when interview and test are both on.
        If txtRollNo.Enabled = True Then
            If Trim(txtRollNo.Text) = "" Then
                MsgBox("Roll Number Should Not Be Blank.", vbCritical)
                txtRollNo.Focus()
                MyConnection.Close()
                Exit Sub
            End If
            'Checking Whether the Roll Number is Under Use or Not if Operation = 1 or 2.
            cmd = New OleDbCommand("Select RollNo From P_FormSale Where SessionCode=" & byteSessionCode & " And RollNo=? And CourseCode=? And Not (FormTypeCode=? And Form_No=?)", MyConnection)
            ' Looks for the same roll number in the same session and course on any other form. The
            ' Not clause excludes this form type and number, so re-saving a form with its own
            ' number is not a clash. OleDb binds the ? markers by position, so the parameters must
            ' be added in this order.
            cmd.Parameters.Add(New OleDbParameter("@RollNo", Trim(txtRollNo.Text)))
            cmd.Parameters.Add(New OleDbParameter("@CourseCode", Trim(strCourseCode)))
            cmd.Parameters.Add(New OleDbParameter("@FormTypeCode", Trim(strFormTypeCode)))
            cmd.Parameters.Add(New OleDbParameter("@Form_No", CLng(Val(txtFormNumber.Text))))
            Reader = cmd.ExecuteReader
            If Reader.Read = True Then
                ' MODIFY and ADDNEW get the same message and exit; in any other mode a found clash
                ' does not stop the save.
                If byteOperation = GC__MODIFY Then
                    MsgBox("Roll Number Allready Exists.", vbCritical)
                    txtRollNo.Focus()
                    MyConnection.Close() : cmd = Nothing : Reader = Nothing
                    Exit Sub
                ElseIf byteOperation = GC__ADDNEW Then
                    MsgBox("Roll Number Allready Exists.", vbCritical)
                    txtRollNo.Focus()
                    MyConnection.Close() : cmd = Nothing : Reader = Nothing
                    Exit Sub
                End If
            End If
        End If
        ' The save continues only when MYQUIT is YES after ShowQuit.
        ShowQuit(byteOperation)
        If MYQUIT = YES Then
            ' The submission date is checked against the lock again here because the user may have
            ' edited it. A date on or before G__ADMIN_LOCK_DATE cannot be saved.
            If dtVoucherDate.Value <= G__ADMIN_LOCK_DATE Then
                MsgBox("You Can't Set Voucher Date Before The Admin Lock Date. Meet administrator to unlock it.", vbCritical)
                dtVoucherDate.Focus()
                MyConnection.Close()
                Exit Sub
            End If

            ' The picker values replace the cached dates, so the update and the printed slip use
            ' what is on screen. The flags and the duration still come from the cached fields.
            dtCounseling = dtCounselingDate.Value
            dtTest = dtTestExam.Value

            Dim MyTransaction As OleDbTransaction
            ' All writes share this transaction. The Catch rolls it back and reports the error
            ' message.
            MyTransaction = MyConnection.BeginTransaction

            Try 'Updation of P_FormSale
                If byteOperation = GC__ADDNEW Or byteOperation = GC__MODIFY Then
                    ' Marks the form as submitted and stores every entry field. SubmissionDate is
                    ' embedded as literal text built by MakeDateConstForUpdt for the database
                    ' environment, so it has no ? marker and the parameter list starts with the
                    ' user code. Empty marks and an empty roll number are written as 0.
                    cmd = New OleDbCommand("Update P_FormSale Set SubmitedByUserCode=?, SubmissionDate=" & MakeDateConstForUpdt(dtVoucherDate.Value, G__DATABASE_ENV) & ",FormSubmitted='Y',IsCounseling=?,CounselingDate=?,IsTestExam=?,TestExamDate=?,NoOfMinutes=? ,MarksPer_H=?, PreSchool_H=?, MarksPer_I=?, PreSchool_I=?, MarksPer_G=?, PreSchool_G=?, RollNo=?,Gender=?,Category=?,MotherName=?,DOB=? Where SessionCode=" & byteSessionCode & " And FormTypeCode=? And Form_No=? And V_Type=" & byteV_TYPE & " ", MyConnection)
                    cmd.Parameters.Add(New OleDbParameter("@SubmitedByUserCode", Trim(strUserCode)))
                    cmd.Parameters.Add(New OleDbParameter("@IsCounseling", Trim(IsCounseling)))
                    cmd.Parameters.Add(New OleDbParameter("@CounselingDate", dtCounseling))
                    cmd.Parameters.Add(New OleDbParameter("@IsTestExam", Trim(IsTest)))
                    cmd.Parameters.Add(New OleDbParameter("@TestExamDate", dtTest))
                    cmd.Parameters.Add(New OleDbParameter("@NoOfMinutes", NoOfMinuts))
                    cmd.Parameters.Add(New OleDbParameter("@MarksPer_H", IIf(Trim(txtMarks_H.Text) = "", 0, txtMarks_H.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@PreSchool_H", Trim(cmbPreSchool_H.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@MarksPer_I", IIf(Trim(txtMarks_I.Text) = "", 0, txtMarks_I.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@PreSchool_I", Trim(cmbPreSchool_I.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@MarksPer_G", IIf(Trim(txtMarks_G.Text) = "", 0, txtMarks_G.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@PreSchool_G", Trim(cmbPreSchool_G.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@RollNo", IIf(Trim(txtRollNo.Text) = "", 0, txtRollNo.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@Gender", Trim(cmbGender.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@Category", Trim(cmbCategory.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@MotherName", Trim(txtMotherName.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@DOB", Trim(dtDOB.Text)))
                    cmd.Parameters.Add(New OleDbParameter("@FormTypeCode", Trim(strFormTypeCode)))
                    ' The last two parameters match the FormTypeCode and Form_No markers in the
                    ' Where clause; session and V_Type are concatenated into the text instead.
                    cmd.Parameters.Add(New OleDbParameter("@Form_No", CLng(Val(txtFormNumber.Text))))
                    cmd.Transaction = MyTransaction
                    cmd.ExecuteNonQuery()
                    cmd = Nothing

                ElseIf byteOperation = GC__DELETE Then

                    ' Delete keeps the row. It reverts the submission by setting FormSubmitted
                    ' back to 'N' and RollNo to 0, and ShowVoucher will then open that form as NEW
                    ' again.
                    cmd = New OleDbCommand("Update P_FormSale Set FormSubmitted='N', RollNo=0 Where SessionCode=" & byteSessionCode & " And FormTypeCode=? And Form_No=? And V_Type=" & byteV_TYPE & " ", MyConnection)
                    cmd.Parameters.Add(New OleDbParameter("@FormTypeCode", Trim(strFormTypeCode)))
                    cmd.Parameters.Add(New OleDbParameter("@Form_No", CLng(Val(txtFormNumber.Text))))
                    cmd.Transaction = MyTransaction
                    cmd.ExecuteNonQuery()
                    cmd = Nothing

                End If
                MyTransaction.Commit()
                MyConnection.Close()
                ' Only new submissions print automatically, after the commit. txtOperation still
                ' reads NEW here, so cmdPrint is hidden and PrintVoucher checks the plain Print
                ' permission.
                If byteOperation = GC__ADDNEW Then
                    PrintVoucher()
                End If
            Catch ex As Exception
                MsgBox(ex.Message) : MsgBox("Database Updation Error. Transaction Not Saved.", vbCritical)
                MyTransaction.Rollback() : MyConnection.Close()
            End Try
            ' The screen is closed and ShowFormSubmission(GC__ADDNEW) is called both after success
            ' and after a rolled-back failure.
            Me.Close()
            ShowFormSubmission(GC__ADDNEW)
        Else
            MyConnection.Close()
        End If

    End Sub

    ''' <summary>
    ''' Sends each page request to the layout chosen in Load. Neither routine sets HasMorePages, so
    ''' a print job is one page.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        'SLIP
        If prnMod = 1 Then
            PD_prnMod1(sender, e)
        ElseIf prnMod = 2 Then
            PD_prnMod2(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Draws one slip from the top margin down using the current screen values. The title reads
    ''' ADMIT CARD when interview and test are both on. Below it come the session, roll number and
    ''' test and counseling details, then course, form type and number, candidate and father names,
    ''' and the user and company lines. Each row moves YCo_ordinate down by the current font's
    ''' height, and several blocks add an extra blank row.
    ''' </summary>
    Private Sub PD_prnMod1(ByRef sender As Object, ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        MyFont = Nothing
        ' Fonts are sized in pixels. Only the 20-pixel title and the bold session block differ
        ' from the 15-pixel regular body.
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

        If Trim(strIsInterviewApplicable) = "Y" And Trim(IsTest) = "Y" Then
            e.Graphics.DrawString("ADMIT CARD", MyFont, Brushes.Black, LeftMarg + 260, YCo_ordinate)
        Else

            e.Graphics.DrawString("FORM SUBMISSION SLIP", MyFont, Brushes.Black, LeftMarg + 200, YCo_ordinate)
        End If
        LineNo = LineNo + 1
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

        MyFont = Nothing
        MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
        e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        LineNo = LineNo + 1
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

        MyFont = Nothing
        MyFont = New Font("Verdana", 15, FontStyle.Bold, GraphicsUnit.Pixel)
        e.Graphics.DrawString("Session : " & lblSession.Text, MyFont, Brushes.Black, LeftMarg + 250, YCo_ordinate)
        LineNo = LineNo + 1
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

        ' The roll number shares the next row with the test date, drawn 310 units right of the
        ' margin. It appears when interview is on and either test or counseling is on.
        If (Trim(strIsInterviewApplicable) = "Y") And (Trim(IsTest) = "Y" Or Trim(IsCounseling) = "Y") Then
            e.Graphics.DrawString("Roll Number : " & txtRollNo.Text, MyFont, Brushes.Black, LeftMarg + 310, YCo_ordinate)
        End If

        If Trim(IsTest) = "Y" And Trim(strIsInterviewApplicable) = "Y" Then
            e.Graphics.DrawString("Entrance Test Date : " & Format(dtTest, "dd-MMM-yyyy"), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            ' The end time is the test start plus NoOfMinuts: a 10:00 AM start with 90 minutes
            ' prints 10:00 AM to 11:30 AM.
            e.Graphics.DrawString("Test Time : " & Format(dtTest, "hh:mm tt") & " to " & Format(dtTest.AddMinutes(NoOfMinuts), "hh:mm tt"), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        End If
        ' With a test, the counseling date sits on the test time row at +310; without a test it
        ' goes at +140 on the row after the roll number. Either way the row then advances.
        If Trim(IsCounseling) = "Y" And Trim(strIsInterviewApplicable) = "Y" Then
            If Trim(IsTest) = "Y" Then
                e.Graphics.DrawString("Counseling Date : " & Format(dtCounseling, "dd-MMM-yyyy hh:mm tt"), MyFont, Brushes.Black, LeftMarg + 310, YCo_ordinate)
            Else    'Only Counseling
                e.Graphics.DrawString("Counseling Date : " & Format(dtCounseling, "dd-MMM-yyyy hh:mm tt"), MyFont, Brushes.Black, LeftMarg + 140, YCo_ordinate)
            End If
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
        End If


        LineNo = LineNo + 1
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
        MyFont = Nothing
        MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
        e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        LineNo = LineNo + 1
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
        e.Graphics.DrawString("For Course                : " & txtCourseDescription.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        LineNo = LineNo + 1
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
        LineNo = LineNo + 1
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

        e.Graphics.DrawString("Form Type                : " & cmbFormType.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        e.Graphics.DrawString("Form Number : " & Trim(lblFormNoPrefix.Text) & Trim(txtFormNumber.Text), MyFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)
        LineNo = LineNo + 1
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
        e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        LineNo = LineNo + 1
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
        e.Graphics.DrawString("Candidates's Name     : " & txtName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        LineNo = LineNo + 1
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
        LineNo = LineNo + 1
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
        e.Graphics.DrawString("Father's Name           : " & txtFatherName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        LineNo = LineNo + 1
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
        e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)

        LineNo = LineNo + 1
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
        e.Graphics.DrawString("User Name : " & txtUser.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        LineNo = LineNo + 1
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
        e.Graphics.DrawString(Trim(G__COMPANYNAME), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
        e.Graphics.DrawString(Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        e.Graphics.DrawString("Authorised Signatory", MyFont, Brushes.Black, LeftMarg + 500, YCo_ordinate)
        LineNo = LineNo + 1
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

        e.Graphics.DrawString(".", MyFont, Brushes.Black, e.MarginBounds.Right, e.PageBounds.Bottom - 20)
    End Sub

    ''' <summary>
    ''' Draws the same slip twice on one page. Section 1 paints the stored Bk_FormSubmission picture
    ''' at the page origin and a copy starting at the top margin. Section 2 then draws a second copy
    ''' starting half the paper height lower. Both halves are drawn in one call because Section
    ''' advances inside the method.
    ''' </summary>
    Private Sub PD_prnMod2(ByRef sender As Object, ByRef e As System.Drawing.Printing.PrintPageEventArgs)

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
            Dim MyConnection As Object, cmd As OleDbCommand
            Dim Reader As OleDbDataReader

            MyConnection = New OleDbConnection
            MyConnection.ConnectionString = ConString
            MyConnection.Open()
            Try
                ' Any failure while loading or drawing the background is shown in a message box,
                ' and the slip text is still drawn.
                cmd = New OleDbCommand("Select Picture From P_UsedPicture Where PictureID='Bk_FormSubmission'", MyConnection)
                Reader = cmd.ExecuteReader
                If Reader.Read = True Then
                    Dim object2 As Object
                    ' GetImageFromRawdata turns the stored Picture value into the image drawn at
                    ' 0,0, beneath the text drawn afterwards.
                    object2 = GetImageFromRawdata(Reader("Picture"))
                    e.Graphics.DrawImage(object2, 0, 0)

                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            cmd = Nothing
            Reader = Nothing
            MyConnection.Close()

            MyFont = Nothing
            MyFont = New Font("Verdana", 20, FontStyle.Regular, GraphicsUnit.Pixel)
            If Trim(strIsInterviewApplicable) = "Y" And Trim(IsTest) = "Y" Then
                e.Graphics.DrawString("ADMIT CARD", MyFont, Brushes.Black, LeftMarg + 260, YCo_ordinate)
            Else
                e.Graphics.DrawString("FORM SUBMISSION SLIP", MyFont, Brushes.Black, LeftMarg + 200, YCo_ordinate)
            End If
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            MyFont = Nothing
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            MyFont = Nothing
            MyFont = New Font("Verdana", 15, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Session : " & lblSession.Text, MyFont, Brushes.Black, LeftMarg + 250, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            If (Trim(strIsInterviewApplicable) = "Y") And (Trim(IsTest) = "Y" Or Trim(IsCounseling) = "Y") Then
                e.Graphics.DrawString("Roll Number : " & txtRollNo.Text, MyFont, Brushes.Black, LeftMarg + 310, YCo_ordinate)
            End If

            If Trim(IsTest) = "Y" And Trim(strIsInterviewApplicable) = "Y" Then
                e.Graphics.DrawString("Entrance Test Date : " & Format(dtTest, "dd-MMM-yyyy"), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("Test Time : " & Format(dtTest, "hh:mm tt") & " to " & Format(dtTest.AddMinutes(NoOfMinuts), "hh:mm tt"), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            End If
            If Trim(IsCounseling) = "Y" And Trim(strIsInterviewApplicable) = "Y" Then
                If Trim(IsTest) = "Y" Then
                    e.Graphics.DrawString("Counseling Date : " & Format(dtCounseling, "dd-MMM-yyyy hh:mm tt"), MyFont, Brushes.Black, LeftMarg + 310, YCo_ordinate)
                Else    'Only Counseling
                    e.Graphics.DrawString("Counseling Date : " & Format(dtCounseling, "dd-MMM-yyyy hh:mm tt"), MyFont, Brushes.Black, LeftMarg + 140, YCo_ordinate)
                End If
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            End If


            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            MyFont = Nothing
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("For Course                : " & txtCourseDescription.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Form Type                : " & cmbFormType.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Form Number : " & Trim(lblFormNoPrefix.Text) & Trim(txtFormNumber.Text), MyFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Candidates's Name     : " & txtName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Father's Name           : " & txtFatherName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)

            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("User Name : " & txtUser.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString(Trim(G__COMPANYNAME), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString(Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Authorised Signatory", MyFont, Brushes.Black, LeftMarg + 500, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            Section = 2
        End If


        If Section = 2 Then
            MyFont = Nothing
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)

            HeightOfNextLine = MyFont.GetHeight(e.Graphics)
            LeftMarg = e.MarginBounds.Left
            ' PaperSize.Height is in hundredths of an inch, the default drawing unit when
            ' printing, so half of it starts the second copy at the middle of the page length read
            ' from PR_FS_PG_PL2, measured below the top margin.
            YCo_ordinate = e.MarginBounds.Top + e.PageSettings.PaperSize.Height / 2
            LinePerPage = 20
            LineNo = 0
            Page = 1
            intRow = 1

            MyFont = Nothing
            MyFont = New Font("Verdana", 20, FontStyle.Regular, GraphicsUnit.Pixel)
            If Trim(strIsInterviewApplicable) = "Y" And Trim(IsTest) = "Y" Then
                e.Graphics.DrawString("ADMIT CARD", MyFont, Brushes.Black, LeftMarg + 260, YCo_ordinate)
            Else
                e.Graphics.DrawString("FORM SUBMISSION SLIP", MyFont, Brushes.Black, LeftMarg + 200, YCo_ordinate)
            End If
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            MyFont = Nothing
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            MyFont = Nothing
            MyFont = New Font("Verdana", 15, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Session : " & lblSession.Text, MyFont, Brushes.Black, LeftMarg + 250, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            If (Trim(strIsInterviewApplicable) = "Y") And (Trim(IsTest) = "Y" Or Trim(IsCounseling) = "Y") Then
                e.Graphics.DrawString("Roll Number : " & txtRollNo.Text, MyFont, Brushes.Black, LeftMarg + 310, YCo_ordinate)
            End If

            If Trim(IsTest) = "Y" And Trim(strIsInterviewApplicable) = "Y" Then
                e.Graphics.DrawString("Entrance Test Date : " & Format(dtTest, "dd-MMM-yyyy"), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("Test Time : " & Format(dtTest, "hh:mm tt") & " to " & Format(dtTest.AddMinutes(NoOfMinuts), "hh:mm tt"), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            End If
            If Trim(IsCounseling) = "Y" And Trim(strIsInterviewApplicable) = "Y" Then
                If Trim(IsTest) = "Y" Then
                    e.Graphics.DrawString("Counseling Date : " & Format(dtCounseling, "dd-MMM-yyyy hh:mm tt"), MyFont, Brushes.Black, LeftMarg + 310, YCo_ordinate)
                Else    'Only Counseling
                    e.Graphics.DrawString("Counseling Date : " & Format(dtCounseling, "dd-MMM-yyyy hh:mm tt"), MyFont, Brushes.Black, LeftMarg + 140, YCo_ordinate)
                End If
                LineNo = LineNo + 1
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            End If


            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            MyFont = Nothing
            MyFont = New Font("Verdana", 15, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("For Course                : " & txtCourseDescription.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Form Type                : " & cmbFormType.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Form Number : " & Trim(lblFormNoPrefix.Text) & Trim(txtFormNumber.Text), MyFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Candidates's Name     : " & txtName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Father's Name           : " & txtFatherName.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("=====================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)

            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("User Name : " & txtUser.Text, MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString(Trim(G__COMPANYNAME), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString(Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            e.Graphics.DrawString("Authorised Signatory", MyFont, Brushes.Black, LeftMarg + 500, YCo_ordinate)
            LineNo = LineNo + 1
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            Section = 3
        End If

        ' Section ends back at 1, so the next PrintPage call, such as a print after a preview,
        ' draws both copies again.
        Section = 1

    End Sub

    ''' <summary>
    ''' cmdPrint is hidden while the mode text is NEW, so a form not yet submitted cannot be printed
    ''' from the button. PrintVoucher also uses this visibility to tell a first print from a
    ''' duplicate.
    ''' </summary>
    Private Sub txtOperation_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOperation.TextChanged
        If Trim(UCase(txtOperation.Text)) = "NEW" Then
            cmdPrint.Visible = False
        Else
            cmdPrint.Visible = True
        End If
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        PrintVoucher()
    End Sub

    ''' <summary>
    ''' Checks print rights and lets frmPrintDialog return the chosen action. It then applies
    ''' margins and page length from environment settings, and either shows PP with PD as its
    ''' document or prints PD directly. The dialog is held as Object, so strSource and
    ''' strButtonPressed are resolved at run time.
    ''' </summary>
    Private Sub PrintVoucher()
        Dim PrintDialogForm As Object
        PrintDialogForm = New frmPrintDialog

        ' A hidden cmdPrint means the automatic print right after a new save, which needs Print. A
        ' visible one means a reprint of a submitted form, which needs PrintDuplicate.
        If Perm.Print <> "Y" And cmdPrint.Visible = False Then
            MsgBox("You are not authorised to print voucher.", vbInformation)
            Exit Sub
        End If
        If Perm.PrintDuplicate <> "Y" And cmdPrint.Visible = True Then
            MsgBox("You are not authorised to print duplicate voucher.", vbInformation)
            Exit Sub
        End If

        Dim intResult As Short

        If prnMod = 1 Then
            PrintDialogForm.strSource = "FormSubmission"
        Else
            PrintDialogForm.strSource = "FormSubmission2"
        End If


        ' PD_prnMod2 must start from the top copy.
        Section = 1

        PrintDialogForm.ShowDialog()
        intResult = PrintDialogForm.strButtonPressed

        ' Any other button result ends here without printing.
        If intResult = GC__DIRECTONPRINTER Or intResult = GC__PREVIEW Then
            'Report Formatting
            IsReportHeader = True
            IsPageHeader = True
            IsReportFooter = False
            IsPageFooter = False
            'RightAline
            RightAline.Alignment = StringAlignment.Far

            If prnMod = 1 Then
                ' The left and top margins and the page length come from environment settings,
                ' with separate keys for each layout. The width is fixed at 850 hundredths of an
                ' inch under the size name HalfPage.
                PD.DefaultPageSettings.Margins.Left = GetEnvironment("PR_FS_PG_LM", "**")
                PD.DefaultPageSettings.Margins.Top = GetEnvironment("PR_FS_PG_TM", "**")
                PD.DefaultPageSettings.PaperSize = New PaperSize("HalfPage", 850, GetEnvironment("PR_FS_PG_PL", "**"))
            ElseIf prnMod = 2 Then
                PD.DefaultPageSettings.Margins.Left = GetEnvironment("PR_FS_PG_LM2", "**")
                PD.DefaultPageSettings.Margins.Top = GetEnvironment("PR_FS_PG_TM2", "**")
                PD.DefaultPageSettings.PaperSize = New PaperSize("HalfPage", 850, GetEnvironment("PR_FS_PG_PL2", "**"))
            End If

            PP.Document = PD
            If intResult = GC__PREVIEW Then
                PP.ShowDialog()
            Else
                PP.Document.Print()
            End If
        End If
        PrintDialogForm = Nothing
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub
End Class
